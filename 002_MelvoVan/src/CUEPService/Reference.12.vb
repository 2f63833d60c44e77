Option Strict On
Option Explicit On


Namespace CUEPService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written as the first child element, in the common namespace even though this type itself
        ''' is declared in the cuep namespace, so the element name on the wire carries the common
        ''' namespace.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Written as the second child element; unlike Pristupujici it names no namespace of its
        ''' own, so it takes the namespace in effect for the enclosing type.
        ''' </summary>
        Private identifikatorField As identifikace_dokladu_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                ' The getter has no lazy creation, so reading a property that was never assigned
                ' yields Nothing, and callers must check before using the result.
                Return Me.pristupujiciField
            End Get
            Set
                ' The event is raised on every assignment, including one that sets the same value
                ' or Nothing, and no value is checked. A property left at Nothing is left out of
                ' the serialized XML.
                Me.pristupujiciField = value
                ' The name passed must match the property name exactly, or bound listeners will
                ' not refresh. Renaming the property means renaming this string too.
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
                ' The event is raised only after the field is stored, so a listener that reads
                ' Identifikator back sees the new value.
                Me.RaisePropertyChanged("Identifikator")
            End Set
        End Property
        
        ''' <summary>
        ''' The event is declared here and mapped to INotifyPropertyChanged, so data binding and
        ''' other observers that know only the interface subscribe to it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The method is protected so a derived class can raise the same notification for members
        ''' it adds; each setter above passes its own property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The handler is copied to a local before the test so that a listener removed on
            ' another thread between the check and the call cannot leave a null delegate to
            ' invoke. PropertyChangedEvent is the hidden field Visual Basic creates for the event
            ' declared above.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Not binds looser than Is, so this reads as "is not Nothing": with no subscribers the
            ' call is skipped and the setter finishes silently.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is Me, so one handler shared by several instances can tell which
                ' object changed; a fresh EventArgs is built for every raise.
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
    Partial Public Class nacteni_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the nested document query, of the type declared just above; this class wraps it
        ''' together with the Zprava element and writes Doklad first, then Zprava.
        ''' </summary>
        Private dokladField As nacteni_dokladu_doklad_dotaz_type
        
        ''' <summary>
        ''' Zprava is written in the common namespace, while Doklad takes this type's cuep
        ''' namespace; the same zprava_dotaz_type is also used by zprava_zep_dotaz_type.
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
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event and raiser with no shared base, and nothing forwards
        ''' events from held objects, so a change made inside Doklad or Zprava does not raise this
        ''' wrapper's event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Listeners run one after another on the thread that called the setter. An exception from
        ''' a listener goes back to the code that assigned the property.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Partial Public Class zprava_zep_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Here Doklad is a pristupujici_doklad_dotaz_type, not the nacteni type used above, though
        ''' both are written under the element name Doklad.
        ''' </summary>
        Private dokladField As pristupujici_doklad_dotaz_type
        
        ''' <summary>
        ''' The Order values 0, 1 and 2 on this class give the element sequence Doklad, Zprava,
        ''' Signature. XmlSerializer requires every element member to carry an Order once any member
        ''' does, so a new member needs one too.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' The XML signature element is in the xmldsig namespace and ordered last, so it is written
        ''' after Doklad and Zprava.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As pristupujici_doklad_dotaz_type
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=2)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                ' The setter only stores the signature object; nothing here computes it or checks
                ' it against Doklad or Zprava, so changing those after assigning Signature goes
                ' unnoticed by this class.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Partial Public Class zprava_bez_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This is the type's sole member, so an instance with ZpravaOdpoved unset serializes as an
        ''' element with no children.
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
            ' Delegates are immutable, so this local is a snapshot of the subscriber list; a
            ' handler added while this raise is running is first called on the next assignment.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
