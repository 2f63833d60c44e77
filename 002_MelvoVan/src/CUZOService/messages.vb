' Defines classes that XmlSerializer maps to XML complex types, one class per type, and reads and
' writes only through their public properties. The two outer classes whose names end in dotaz_type
' hold a Doklad and a Zprava, and one of them also holds a Signature. The two outer classes whose
' names end in odpoved_type hold a Doklad, a list of Chyba elements and a ZpravaOdpoved. Three of
' the other classes are the Doklad bodies of those outer classes, and ulozeni_ockujici_type is
' nested inside one of them. Every setter stores its value and then raises PropertyChanged, so any
' listener sees each assignment, including those made while deserializing.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace CUZOService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class zalozeni_ockovani_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Doklad has no Namespace override, so it is written in the class's own XmlType namespace.
        ''' Zprava and Signature below each name a different namespace, so this one message mixes
        ''' elements from three namespaces.
        ''' </summary>
        Private dokladField As zalozeni_ockovani_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' This element uses the W3C XML Signature namespace, so a standard signature element can
        ''' be dropped in as it is. The properties carry Order 0, 1 and 2, so Doklad, Zprava and
        ''' Signature are always written in that sequence. XmlSerializer throws
        ''' InvalidOperationException if some serialized members carry Order and others do not, so
        ''' any new property here also needs an Order.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zalozeni_ockovani_doklad_dotaz_type
            Get
                ' Returns the stored reference itself, so a caller who changes the returned
                ' object's properties changes this message too, and no event is raised on this
                ' instance.
                Return Me.dokladField
            End Get
            Set
                ' A reference-type property left as Nothing is left out of the XML entirely, so a
                ' message with no Doklad set is written with no Doklad element at all.
                Me.dokladField = value
                ' Raised after the store, so a handler that reads Doklad already sees the new
                ' value. There is no equality check, so assigning the same reference again still
                ' raises the event.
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
                Me.signatureField = value
                ' The string passed must match the property name exactly, because listeners
                ' compare on this text. Renaming a property without updating the literal silently
                ' breaks binding.
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic keeps the handler list for this event in a hidden field named
        ''' PropertyChangedEvent, and RaisePropertyChanged reads that field.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first, so a handler removed on another thread
            ' between the check and the call cannot leave a Nothing to be invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run one after another on the setter's thread. An exception thrown by a
                ' handler passes out through the property setter, after the field has already been
                ' changed.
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
    Public Class ulozeni_dokladu_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the Doklad body, zero or more Chyba entries and a ZpravaOdpoved, written in Order
        ''' 0, 1 and 2. Chyba and ZpravaOdpoved are written in the common namespace instead of this
        ''' type's namespace.
        ''' </summary>
        Private dokladField As ulozeni_dokladu_doklad_odpoved_type
        
        ''' <summary>
        ''' Because the XmlElementAttribute names Chyba directly on an array, each item becomes its
        ''' own sibling Chyba element with no wrapping list element. For example, three items
        ''' produce three Chyba elements in a row, and a Nothing or empty array produces none.
        ''' </summary>
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As ulozeni_dokladu_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", [Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                Return Me.chybaField
            End Get
            Set
                ' Only replacing the whole array raises the event. Writing into an element of the
                ' array returned by the getter changes the data without any notification.
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=2)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                ' Raised once per assignment. Filling Doklad, Chyba and ZpravaOdpoved one by one
                ' therefore raises three separate events, in the order the properties are set.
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
    Public Class ulozeni_dokladu_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class's only member is the ID_Dokladu string, which becomes the single child
        ''' element of the Doklad in ulozeni_dokladu_odpoved_type.
        ''' </summary>
        Private iD_DokladuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                ' A Nothing string is left out of the XML, while an empty string is written as an
                ' empty element. The two cases are therefore distinguishable on the wire.
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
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
    Public Class ulozeni_ockujici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class holds eight optional strings that are written in Order 0 through 7, from
        ''' Uzivatel to Odbornost. None of the setters trims, checks length or checks format, so any
        ''' text assigned is written exactly as given.
        ''' </summary>
        Private uzivatelField As String
        
        Private oddeleniField As String
        
        Private iCZField As String
        
        ''' <summary>
        ''' ICZ and ICP are separate string elements at Order 2 and 3. Swapping their Order values
        ''' would swap their places in the output.
        ''' </summary>
        Private iCPField As String
        
        Private pZSField As String
        
        Private telefonField As String
        
        Private emailField As String
        
        Private odbornostField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Uzivatel() As String
            Get
                Return Me.uzivatelField
            End Get
            Set
                Me.uzivatelField = value
                Me.RaisePropertyChanged("Uzivatel")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Oddeleni() As String
            Get
                Return Me.oddeleniField
            End Get
            Set
                Me.oddeleniField = value
                Me.RaisePropertyChanged("Oddeleni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ICZ() As String
            Get
                Return Me.iCZField
            End Get
            Set
                Me.iCZField = value
                Me.RaisePropertyChanged("ICZ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ICP() As String
            Get
                Return Me.iCPField
            End Get
            Set
                Me.iCPField = value
                Me.RaisePropertyChanged("ICP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PZS() As String
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
                Me.RaisePropertyChanged("PZS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                ' Email is stored as plain text. No address format is enforced here, so a
                ' malformed value is sent as it is.
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Odbornost() As String
            Get
                Return Me.odbornostField
            End Get
            Set
                Me.odbornostField = value
                ' Odbornost is the last element (Order 7), so any property added after it must
                ' take Order 8 or higher to keep the existing sequence.
                Me.RaisePropertyChanged("Odbornost")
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
    Public Class priprava_ockovani_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The Doklad body of priprava_ockovani_odpoved_type, with eight elements in Order 0
        ''' through 7. It mixes one nested object, strings, an array of ockovani_davka_doklad_type
        ''' and one Date value.
        ''' </summary>
        Private pacientField As nacteni_pacient_type
        
        Private kodField As String
        
        Private sarzeField As String
        
        ''' <summary>
        ''' This property has the same layout as Chyba above: each ockovani_davka_doklad_type item
        ''' is written as its own Davka element directly inside Doklad, with no wrapper element.
        ''' </summary>
        Private davkaField() As ockovani_davka_doklad_type
        
        ''' <summary>
        ''' Date is a value type and can never be Nothing. This class has no DatumAplikaceSpecified
        ''' or ShouldSerialize member, so the element is always written.
        ''' </summary>
        Private datumAplikaceField As Date
        
        Private ockovaciSchemaField As String
        
        Private popisField As String
        
        Private iD_PripravyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As nacteni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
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
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=4)>  _
        Public Property DatumAplikace() As Date
            Get
                ' DataType "date" makes XmlSerializer write only the yyyy-MM-dd part and drop the
                ' time. For example, 2021-03-05 14:30 is written as 2021-03-05, and an unset field
                ' is written as 0001-01-01.
                Return Me.datumAplikaceField
            End Get
            Set
                ' A time part assigned here is kept in memory but lost after a serialize and
                ' deserialize round trip, because of the date-only DataType on this property.
                Me.datumAplikaceField = value
                Me.RaisePropertyChanged("DatumAplikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property OckovaciSchema() As String
            Get
                Return Me.ockovaciSchemaField
            End Get
            Set
                Me.ockovaciSchemaField = value
                Me.RaisePropertyChanged("OckovaciSchema")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property ID_Pripravy() As String
            Get
                ' ID_Pripravy is the last element of this body (Order 7), so it follows the Popis
                ' text.
                Return Me.iD_PripravyField
            End Get
            Set
                Me.iD_PripravyField = value
                Me.RaisePropertyChanged("ID_Pripravy")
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
    Public Class priprava_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Has the same three-part layout as ulozeni_dokladu_odpoved_type, but its Doklad is the
        ''' richer priprava_ockovani_doklad_odpoved_type.
        ''' </summary>
        Private dokladField As priprava_ockovani_doklad_odpoved_type
        
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As priprava_ockovani_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", [Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                Return Me.chybaField
            End Get
            Set
                ' Keeps the caller's array reference and makes no copy, so later changes the
                ' caller makes to that array show up when the message is serialized.
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=2)>  _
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
    Public Class priprava_ockovani_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Pacient is typed priprava_ztotozneni_pacient_type here, while the matching reply body
        ''' above uses nacteni_pacient_type. The two are separate classes and cannot be passed to
        ''' each other.
        ''' </summary>
        Private pacientField As priprava_ztotozneni_pacient_type
        
        Private kodField As String
        
        Private sarzeField As String
        
        ''' <summary>
        ''' This reuses the eight-string ulozeni_ockujici_type class as a nested Ockujici element at
        ''' Order 3. Changing that class therefore changes the XML of this body too.
        ''' </summary>
        Private ockujiciField As ulozeni_ockujici_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As priprava_ztotozneni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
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
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Ockujici() As ulozeni_ockujici_type
            Get
                Return Me.ockujiciField
            End Get
            Set
                Me.ockujiciField = value
                ' Assigning a new ulozeni_ockujici_type raises this event, but changes made inside
                ' that nested object raise only its own PropertyChanged and not this one.
                Me.RaisePropertyChanged("Ockujici")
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
    Public Class priprava_ockovani_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the Doklad body and the Zprava element. Unlike zalozeni_ockovani_dotaz_type, it
        ''' has no Signature member, so it can never carry a signature element.
        ''' </summary>
        Private dokladField As priprava_ockovani_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As priprava_ockovani_doklad_dotaz_type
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
                ' As elsewhere in this class, an unset Zprava stays Nothing and is left out, since
                ' nothing here creates a default instance.
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' This is the same thread-safe copy-then-invoke step used by every class above. A
            ' listener attached to one instance never sees events from another instance.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
