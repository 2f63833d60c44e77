' Defines data classes that XmlSerializer maps to and from XML elements in the namespace named by
' each XmlType attribute, one class per complex XML type, with each property's Order fixing where
' its element appears. Each class keeps its values in private fields and raises PropertyChanged on
' every property set, so listeners see edits made by code and by deserialization alike, since the
' serializer fills objects through these setters. The types nest: the abstract base carries a
' detail object, its start subtype carries an outings object holding an array of intervals, and
' the employment class carries an address object. Optional value-type elements use paired
' Specified flags that callers must keep in step with the values. With Option Strict Off, implicit
' narrowing conversions and late binding compile anywhere in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace DpnVratDetailPripadu
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PoruseniLecebnehoRezimuType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written as the first child element (Order 0). No initializer, so until set it holds the
        ''' default value of its type.
        ''' </summary>
        Private poruseniLecebnehoRezimuField As PriznakType
        
        ''' <summary>
        ''' Free-text note written after the flag. A Nothing string is left out of the XML, because
        ''' XmlSerializer skips null reference members that are not marked nullable.
        ''' </summary>
        Private poznamkaPoruseniRezimuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PoruseniLecebnehoRezimu() As PriznakType
            Get
                Return Me.poruseniLecebnehoRezimuField
            End Get
            Set
                Me.poruseniLecebnehoRezimuField = value
                ' Raised on every assignment, even when the new value equals the old one, so
                ' listeners must tolerate repeated notifications.
                Me.RaisePropertyChanged("PoruseniLecebnehoRezimu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PoznamkaPoruseniRezimu() As String
            Get
                Return Me.poznamkaPoruseniRezimuField
            End Get
            Set
                Me.poznamkaPoruseniRezimuField = value
                Me.RaisePropertyChanged("PoznamkaPoruseniRezimu")
            End Set
        End Property
        
        ''' <summary>
        ''' In Visual Basic this event's hidden backing delegate is PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly instead of using RaiseEvent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means that a handler removed on another
            ' thread between the Nothing test and the call cannot turn the call into a null
            ' invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers nothing is raised, and a property set is then only a field
            ' store.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class ZmenaDiagnozyType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' DataType date makes the serializer write only the calendar day. The time of day is
        ''' dropped on output and comes back as midnight on input. There is no Specified flag, so an
        ''' unset field is still written, as Date.MinValue.
        ''' </summary>
        Private datumZmenyField As Date
        
        ''' <summary>
        ''' Stored and written exactly as given; nothing here checks the code's format or length.
        ''' </summary>
        Private kodDiagnozyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumZmeny() As Date
            Get
                Return Me.datumZmenyField
            End Get
            Set
                Me.datumZmenyField = value
                ' As in every class here, the notification names the public property, not the
                ' backing field, which is what bindings match on.
                Me.RaisePropertyChanged("DatumZmeny")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property KodDiagnozy() As String
            Get
                Return Me.kodDiagnozyField
            End Get
            Set
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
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
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PracovniNeschopnostTrvaniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The three values are written in this order: two day-only dates, then a nested object at
        ''' Order 2. Neither date can be omitted, because both are plain Date values with no
        ''' Specified companion.
        ''' </summary>
        Private datumVystaveniField As Date
        
        Private datumVystaveniKeDniField As Date
        
        Private lekarPotvrdilField As LekarType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumVystaveniKeDni() As Date
            Get
                Return Me.datumVystaveniKeDniField
            End Get
            Set
                Me.datumVystaveniKeDniField = value
                ' The class does not compare this date with DatumVystaveni, so any pair of values
                ' is accepted and serialized.
                Me.RaisePropertyChanged("DatumVystaveniKeDni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property LekarPotvrdil() As LekarType
            Get
                Return Me.lekarPotvrdilField
            End Get
            Set
                Me.lekarPotvrdilField = value
                Me.RaisePropertyChanged("LekarPotvrdil")
            End Set
        End Property
        
        ''' <summary>
        ''' Same event pattern as the other classes. Each class in this file that is not derived
        ''' declares its own event rather than sharing a base.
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
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PracovniNeschopnostUkonceniType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PracovniNeschopnostZacatekType))>  _
    Partial Public MustInherit Class PracovniNeschopnostAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Base fields shared by both concrete subtypes. Because the class is MustInherit,
        ''' XmlSerializer can create only the two XmlInclude types. When a member is declared as
        ''' this base, the serializer writes an xsi:type attribute naming the subtype and reads it
        ''' back to choose which class to build.
        ''' </summary>
        Private datumVystaveniField As Date
        
        Private datumNeschopenOdField As Date
        
        ''' <summary>
        ''' The diagnosis code at the start of the record. The ending subtype adds a separate final
        ''' code and does not replace this one.
        ''' </summary>
        Private kodDiagnozyField As String
        
        Private lekarVystavilField As LekarType
        
        ''' <summary>
        ''' Last of the base elements (Order 4). Subtype elements follow it.
        ''' </summary>
        Private upresneniNeschopnostiField As UpresneniNeschopnostiType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumNeschopenOd() As Date
            Get
                Return Me.datumNeschopenOdField
            End Get
            Set
                Me.datumNeschopenOdField = value
                Me.RaisePropertyChanged("DatumNeschopenOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property KodDiagnozy() As String
            Get
                Return Me.kodDiagnozyField
            End Get
            Set
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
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
        Public Property UpresneniNeschopnosti() As UpresneniNeschopnostiType
            Get
                Return Me.upresneniNeschopnostiField
            End Get
            Set
                Me.upresneniNeschopnostiField = value
                ' Fires for the same object whichever concrete subtype it is, because subtypes
                ' reuse this base event.
                Me.RaisePropertyChanged("UpresneniNeschopnosti")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, not Private, so the two subclasses, which declare no event of their own, can
        ''' notify through this base event from their own setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender passed is Me, so for a subtype instance handlers receive the derived
                ' object, not a base-only view.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class UpresneniNeschopnostiType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Has no Specified companion, unlike the three flags below, so the serializer handles it
        ''' by its type alone.
        ''' </summary>
        Private kodDruhuNemociField As KodDruhuNemociType
        
        Private pracovniUrazField As PriznakType
        
        ''' <summary>
        ''' XmlSerializer writes PracovniUraz only while this flag is True, and it sets the flag
        ''' True when that element is read. Assigning PracovniUraz leaves the flag unchanged. If a
        ''' caller sets the value but leaves the flag False, the element is silently missing from
        ''' the output.
        ''' </summary>
        Private pracovniUrazFieldSpecified As Boolean
        
        Private urazJinaOsobaField As PriznakType
        
        ''' <summary>
        ''' Companion flag for UrazJinaOsoba, with the same rule. Example: reading XML that holds
        ''' only the UrazJinaOsoba element of these three sets this flag True and leaves the other
        ''' two False.
        ''' </summary>
        Private urazJinaOsobaFieldSpecified As Boolean
        
        Private alkoholOmamneLatkyField As PriznakType
        
        ''' <summary>
        ''' Companion flag for AlkoholOmamneLatky, with the same rule. All three flags start False,
        ''' so a new object writes none of the three optional elements until its flags are set.
        ''' </summary>
        Private alkoholOmamneLatkyFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property KodDruhuNemoci() As KodDruhuNemociType
            Get
                Return Me.kodDruhuNemociField
            End Get
            Set
                Me.kodDruhuNemociField = value
                Me.RaisePropertyChanged("KodDruhuNemoci")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PracovniUraz() As PriznakType
            Get
                Return Me.pracovniUrazField
            End Get
            Set
                Me.pracovniUrazField = value
                Me.RaisePropertyChanged("PracovniUraz")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PracovniUrazSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. The serializer still links it to
                ' PracovniUraz by the property name plus the Specified suffix.
                Return Me.pracovniUrazFieldSpecified
            End Get
            Set
                Me.pracovniUrazFieldSpecified = value
                ' Only the flag's own name is announced here. A listener watching PracovniUraz
                ' gets no notice when the element is switched on or off.
                Me.RaisePropertyChanged("PracovniUrazSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property UrazJinaOsoba() As PriznakType
            Get
                Return Me.urazJinaOsobaField
            End Get
            Set
                Me.urazJinaOsobaField = value
                Me.RaisePropertyChanged("UrazJinaOsoba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UrazJinaOsobaSpecified() As Boolean
            Get
                Return Me.urazJinaOsobaFieldSpecified
            End Get
            Set
                Me.urazJinaOsobaFieldSpecified = value
                ' Toggling this flag changes whether UrazJinaOsoba is written, without changing
                ' the stored value.
                Me.RaisePropertyChanged("UrazJinaOsobaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property AlkoholOmamneLatky() As PriznakType
            Get
                Return Me.alkoholOmamneLatkyField
            End Get
            Set
                Me.alkoholOmamneLatkyField = value
                Me.RaisePropertyChanged("AlkoholOmamneLatky")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AlkoholOmamneLatkySpecified() As Boolean
            Get
                Return Me.alkoholOmamneLatkyFieldSpecified
            End Get
            Set
                Me.alkoholOmamneLatkyFieldSpecified = value
                ' Setting this back to False keeps the stored AlkoholOmamneLatky value in memory
                ' but drops it from the next serialization.
                Me.RaisePropertyChanged("AlkoholOmamneLatkySpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Same guarded call as in the other classes. Every Specified flag and value
                ' property in this class routes through it.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PracovniNeschopnostUkonceniType
        Inherits PracovniNeschopnostAbstractType
        
        ''' <summary>
        ''' Adds ending data after the inherited elements. XmlSerializer writes base-class members
        ''' first, so Order 0 here ranks only among this class's own members and comes after the
        ''' base's Order 4 element.
        ''' </summary>
        Private datumVystaveniUkonceniField As Date
        
        ''' <summary>
        ''' Day-only like the other dates. Nothing here checks that it falls on or after the
        ''' inherited DatumNeschopenOd.
        ''' </summary>
        Private datumNeschopenDoField As Date
        
        ''' <summary>
        ''' Serialized alongside the inherited KodDiagnozy, and the two codes may hold the same or
        ''' different values.
        ''' </summary>
        Private kodKonecneDiagnozyField As String
        
        Private lekarRozhodlField As LekarType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumVystaveniUkonceni() As Date
            Get
                Return Me.datumVystaveniUkonceniField
            End Get
            Set
                Me.datumVystaveniUkonceniField = value
                ' Calls the base class's Protected RaisePropertyChanged, so subscribers to the
                ' inherited PropertyChanged event also see changes to subclass properties.
                Me.RaisePropertyChanged("DatumVystaveniUkonceni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumNeschopenDo() As Date
            Get
                Return Me.datumNeschopenDoField
            End Get
            Set
                Me.datumNeschopenDoField = value
                Me.RaisePropertyChanged("DatumNeschopenDo")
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property LekarRozhodl() As LekarType
            Get
                Return Me.lekarRozhodlField
            End Get
            Set
                Me.lekarRozhodlField = value
                ' Object-valued like the inherited LekarVystavil, so an ending record can carry
                ' two separate LekarType objects at different positions.
                Me.RaisePropertyChanged("LekarRozhodl")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PracovniNeschopnostZacatekType
        Inherits PracovniNeschopnostAbstractType
        
        ''' <summary>
        ''' The start subtype's only addition: one nested element written after all five inherited
        ''' elements.
        ''' </summary>
        Private vychazkyField As VychazkyType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Vychazky() As VychazkyType
            Get
                Return Me.vychazkyField
            End Get
            Set
                Me.vychazkyField = value
                ' Notifies about replacing the whole nested object. Edits made inside the existing
                ' VychazkyType raise that object's own event, not this one.
                Me.RaisePropertyChanged("Vychazky")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class VychazkyType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Start date, always written because it has no Specified flag.
        ''' </summary>
        Private datumVychazkyOdField As Date
        
        Private datumVychazkyDoField As Date
        
        ''' <summary>
        ''' Example: with this flag False, output holds DatumVychazkyOd followed directly by any
        ''' IntervalVychazek elements, and DatumVychazkyDo is skipped even if assigned.
        ''' </summary>
        Private datumVychazkyDoFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlElement on an array makes each item a sibling IntervalVychazek element with no
        ''' wrapper element. An array set to Nothing writes no such elements.
        ''' </summary>
        Private intervalVychazekField() As IntervalVychazekType
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVychazkyDoSpecified() As Boolean
            Get
                Return Me.datumVychazkyDoFieldSpecified
            End Get
            Set
                Me.datumVychazkyDoFieldSpecified = value
                ' A listener must react to this flag as well as to DatumVychazkyDo to know whether
                ' the end date will be serialized.
                Me.RaisePropertyChanged("DatumVychazkyDoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IntervalVychazek", Order:=2)>  _
        Public Property IntervalVychazek() As IntervalVychazekType()
            Get
                Return Me.intervalVychazekField
            End Get
            Set
                ' Keeps the array reference the caller passes, not a copy. Later in-place edits to
                ' its items change this object without raising any notification.
                Me.intervalVychazekField = value
                Me.RaisePropertyChanged("IntervalVychazek")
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
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class IdentifikaceZamestnaniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Typed as String while the serializer treats it as an XML nonNegativeInteger, so a digit
        ''' sequence longer than any .NET integer type fits without overflow. The setter stores any
        ''' string it is given.
        ''' </summary>
        Private idZamestnaniField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' Plain strings such as this one and Profese are written as given at their Order position,
        ''' and a Nothing value leaves the element out.
        ''' </summary>
        Private variabilniSymbolField As String
        
        Private profeseField As String
        
        ''' <summary>
        ''' Nested address object written last (Order 4), after the four string elements.
        ''' </summary>
        Private adresaField As AdresaDpnType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>  _
        Public Property IdZamestnani() As String
            Get
                Return Me.idZamestnaniField
            End Get
            Set
                Me.idZamestnaniField = value
                Me.RaisePropertyChanged("IdZamestnani")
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property VariabilniSymbol() As String
            Get
                Return Me.variabilniSymbolField
            End Get
            Set
                Me.variabilniSymbolField = value
                Me.RaisePropertyChanged("VariabilniSymbol")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Profese() As String
            Get
                Return Me.profeseField
            End Get
            Set
                Me.profeseField = value
                Me.RaisePropertyChanged("Profese")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Adresa() As AdresaDpnType
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                ' Replacing the address raises this notification. Changes inside the address
                ' object do not reach listeners on this class.
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Same copy-then-test pattern as the other classes, so a listener removed
                ' concurrently does not cause a failed call here.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
