' Defines the data classes that carry request and response messages as XML, with each public
' property mapped by XmlSerializer to a child element in a fixed order and XML namespace. The
' serializer builds an instance through its parameterless constructor and then calls each property
' setter in turn, so each setter runs during reading as well as during ordinary assignment.
' Response classes pair a Doklad part with a ZpravaOdpoved part, and two of them also carry an
' error array or a nested result. Each class raises PropertyChanged from every setter so bound
' views can refresh. The last class inherits from a request type and adds two elements after the
' base type's elements.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace CUEPService
    
    ''' <summary>
    ''' The Order values 0 to 7 on this class's properties fix the element sequence on output, and
    ''' reading expects the same sequence. XmlSerializer rejects a type where only some members
    ''' carry Order, so a new property here needs an Order value too, normally the next free number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_vydeje_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A Nothing string is left out of the output rather than written as an empty element, and
        ''' a missing element leaves this field Nothing after reading.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private iD_Dokladu_EPOField As String
        
        ''' <summary>
        ''' Date is a value type, so when the element is missing from the input this field keeps
        ''' Date.MinValue. A missing element and a real minimum date cannot be told apart.
        ''' </summary>
        Private datumVydejeField As Date
        
        Private vydavajiciField As nacteni_vydavajici_type
        
        ''' <summary>
        ''' Holds the repeated VZPL elements. It stays Nothing, not an empty array, when the input
        ''' has none, so callers must check for Nothing before using Length.
        ''' </summary>
        Private vZPLField() As nacteni_vydany_zp_epo_type
        
        Private poznField As String
        
        ''' <summary>
        ''' This property has no DataType, so it travels as a full dateTime with its time of day.
        ''' DatumVydeje, by contrast, drops the time.
        ''' </summary>
        Private zmenaField As Date
        
        Private zalozeniField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                ' The field is assigned before the event is raised, so handlers that read the
                ' property see the new value. The event fires even when the new value equals the
                ' old one.
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_Dokladu_EPO() As String
            Get
                Return Me.iD_Dokladu_EPOField
            End Get
            Set
                Me.iD_Dokladu_EPOField = value
                Me.RaisePropertyChanged("ID_Dokladu_EPO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumVydeje() As Date
            Get
                Return Me.datumVydejeField
            End Get
            Set
                ' DataType "date" makes the serializer write only the calendar part. A value with
                ' a time of day therefore loses that time when sent, and reading it back gives
                ' midnight of the same day.
                Me.datumVydejeField = value
                Me.RaisePropertyChanged("DatumVydeje")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Vydavajici() As nacteni_vydavajici_type
            Get
                Return Me.vydavajiciField
            End Get
            Set
                Me.vydavajiciField = value
                Me.RaisePropertyChanged("Vydavajici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("VZPL", Order:=4)>  _
        Public Property VZPL() As nacteni_vydany_zp_epo_type()
            Get
                Return Me.vZPLField
            End Get
            Set
                ' The setter stores the caller's array reference without copying it. Changing an
                ' item inside the array later alters this object but raises no PropertyChanged,
                ' because only a new assignment through the setter does that.
                Me.vZPLField = value
                Me.RaisePropertyChanged("VZPL")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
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
        
        ''' <summary>
        ''' In VB, declaring this event creates a hidden backing field named PropertyChangedEvent,
        ''' which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first. If another thread removes the last handler
            ' between the test and the call, the local still holds the earlier list, so the call
            ' cannot hit Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, as it is while XmlSerializer fills a
            ' new instance. In that case no event arguments are built.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_vydeje_epo_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The nested result part is serialized as a Doklad child element, using the cuep namespace
        ''' inherited from this class's type.
        ''' </summary>
        Private dokladField As nacteni_vydeje_doklad_odpoved_type
        
        ''' <summary>
        ''' The ZpravaOdpoved element is declared in the common namespace while the class itself is
        ''' in cuep. An element that arrives in the wrong namespace is not matched, and this field
        ''' stays Nothing.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_vydeje_doklad_odpoved_type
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class stazeni_souboru_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Carried as base64 text. Every 3 bytes become 4 characters, so a 4-byte array is written
        ''' as 8 characters with padding. A Nothing array is omitted on output.
        ''' </summary>
        Private dokladField() As Byte
        
        ''' <summary>
        ''' No namespace is set on this element because this class's own type namespace is already
        ''' common, so ZpravaOdpoved resolves there without one.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=0)>  _
        Public Property Doklad() As Byte()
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_dokladu_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' DatumZruseni also uses DataType "date", so only the day travels. A missing element
        ''' leaves Date.MinValue, just as DatumVydeje does above.
        ''' </summary>
        Private datumZruseniField As Date
        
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumZruseni() As Date
            Get
                Return Me.datumZruseniField
            End Get
            Set
                Me.datumZruseniField = value
                Me.RaisePropertyChanged("DatumZruseni")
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_dokladu_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Order 0 puts Doklad first, ahead of the Chyba elements and then ZpravaOdpoved. Input in
        ''' another order can fail to match these members.
        ''' </summary>
        Private dokladField As zruseni_dokladu_doklad_odpoved_type
        
        ''' <summary>
        ''' Each array item is written as its own Chyba sibling element, with no wrapping element.
        ''' Nothing and an empty array both produce no elements, and reading input without any Chyba
        ''' leaves this field Nothing.
        ''' </summary>
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zruseni_dokladu_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                Return Me.chybaField
            End Get
            Set
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zruseni_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the Doklad part of this request. Its type is declared elsewhere and is serialized
        ''' with the cuep namespace of this class.
        ''' </summary>
        Private dokladField As zruseni_dokladu_doklad_dotaz_type1
        
        ''' <summary>
        ''' Zprava is placed in the common namespace by its attribute, even though this request
        ''' class is in cuep.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zruseni_dokladu_doklad_dotaz_type1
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_predpisu_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As zmena_predpisu_epo_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' The Signature element is placed in the XML digital signature namespace and comes last,
        ''' at Order 2. The setter only stores the object it is given and builds no signature
        ''' itself.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zmena_predpisu_epo_doklad_dotaz_type
            Get
                ' Doklad here is typed as the derived class below, so its serialized content
                ' includes both the base request's elements and the two added ones.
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
                ' As with every setter here, assigning Nothing raises PropertyChanged and removes
                ' the Signature element from the next serialization.
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_predpisu_epo_doklad_dotaz_type
        Inherits zalozeni_predpisu_epo_doklad_dotaz_type
        
        ''' <summary>
        ''' The elements of the base class are written before this class's own elements, so
        ''' ID_Dokladu and AutorizacniID follow them. Order starts again at 0 because ordering is
        ''' counted separately for each class in the hierarchy.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' A Nothing value leaves AutorizacniID out of the output. Reading input without it leaves
        ''' the field Nothing.
        ''' </summary>
        Private autorizacniIDField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' This class declares no event of its own and calls the inherited
                ' RaisePropertyChanged. Handlers attached through the base type's PropertyChanged
                ' therefore also hear changes to these two properties.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AutorizacniID() As String
            Get
                Return Me.autorizacniIDField
            End Get
            Set
                Me.autorizacniIDField = value
                ' The event is raised after assignment, as in the other setters. Because the
                ' serializer calls this setter while reading, a handler already attached to a
                ' reused instance would run during reading.
                Me.RaisePropertyChanged("AutorizacniID")
            End Set
        End Property
    End Class
End Namespace
