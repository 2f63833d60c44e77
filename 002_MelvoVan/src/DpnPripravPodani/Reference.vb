Option Strict On
Option Explicit On


Namespace DpnPripravPodani
    
    ''' <summary>
    ''' Request for preparing a filing. The payload comes first, followed by an XML digital
    ''' signature element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniRdpn1Type
        Inherits MelvoVan.DpnPripravPodani.IkreDpnPozadavekAbstractType
        
        ''' <summary>
        ''' Backing field for PozadavekData. While it is Nothing, XmlSerializer writes no
        ''' PozadavekData element, and the request goes out with only the signature.
        ''' </summary>
        Private pozadavekDataField As IkrDpnPripravPodaniRdpn1VstupDataType
        
        ''' <summary>
        ''' Backing field for Signature. While it is Nothing, no Signature element is written.
        ''' </summary>
        Private signatureField As SignatureType
        
        ''' <summary>
        ''' XmlSerializer requires Order on every element once any element has it. The numbers set
        ''' element order in the output, so renumbering changes the XML sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniRdpn1VstupDataType
            Get
                ' Returns the stored reference, not a copy. Changes made through it to the members
                ' of IkrDpnPripravPodaniRdpn1VstupDataType raise events on that object, not on
                ' this request.
                Return Me.pozadavekDataField
            End Get
            Set
                ' The event is raised on every assignment, even when the value is unchanged.
                Me.pozadavekDataField = value
                ' The string must match the property name exactly. Listeners compare against it,
                ' so renaming the property without this literal leaves them waiting for the old
                ' name.
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        ''' <summary>
        ''' Written in the xmldsig namespace, not the type namespace. Order 1 places it after
        ''' PozadavekData.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                ' The field is stored before the event is raised, so a handler that reads
                ' Signature already sees the new value.
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one PodaniRdpn1 body and serves as the PozadavekData of the request, sitting between
    ''' the request and the filing body. Its element is named in the IkreDpnPripravPodani namespace,
    ''' while the elements inside PodaniRdpn1Type follow that type's IkrMessageTypes namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniRdpn1VstupDataType
        Inherits MelvoVan.DpnPripravPodani.IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' The single child of this wrapper. Left Nothing, the wrapper serializes with no
        ''' PodaniRdpn1 element.
        ''' </summary>
        Private podaniRdpn1Field As PodaniRdpn1Type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniRdpn1() As PodaniRdpn1Type
            Get
                Return Me.podaniRdpn1Field
            End Get
            Set
                Me.podaniRdpn1Field = value
                ' Setters in this class call RaisePropertyChanged inherited from
                ' IkrPozadavekDataAbstractType, passing the property name as a literal.
                Me.RaisePropertyChanged("PodaniRdpn1")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Body of the filing. Elements are written in Order 0 to 4, and a property left as Nothing
    ''' produces no element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PodaniRdpn1Type
        Inherits MelvoVan.DpnPripravPodani.PodaniAbstractType
        
        ''' <summary>
        ''' Each of the five fields below backs the property with the matching Order, from
        ''' OpravnePodani at 0 to PracovniNeschopnost at 4.
        ''' </summary>
        Private opravnePodaniField As PriznakType
        
        ''' <summary>
        ''' Holds the insured person's block. See PojistenecDpnType for its own element order and
        ''' the birth date or birth number choice.
        ''' </summary>
        Private pojistenecField As PojistenecDpnType
        
        Private adresaMistaPobytuField As AdresaDpnType
        
        Private zamestnaniField As IdentifikaceZamestnaniType
        
        Private pracovniNeschopnostField As PracovniNeschopnostZacatekType
        
        ''' <summary>
        ''' First element of the filing body, written before the Pojistenec block.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property
        
        ''' <summary>
        ''' Pojistenec must stay at Order 1. Moving it shifts where the person block appears
        ''' relative to the address and employment elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Pojistenec() As PojistenecDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AdresaMistaPobytu() As AdresaDpnType
            Get
                Return Me.adresaMistaPobytuField
            End Get
            Set
                Me.adresaMistaPobytuField = value
                Me.RaisePropertyChanged("AdresaMistaPobytu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Zamestnani() As IdentifikaceZamestnaniType
            Get
                Return Me.zamestnaniField
            End Get
            Set
                Me.zamestnaniField = value
                Me.RaisePropertyChanged("Zamestnani")
            End Set
        End Property
        
        ''' <summary>
        ''' Last element of the body. Its number is the highest of the five, so anything added after
        ''' it needs Order 5 or above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PracovniNeschopnost() As PracovniNeschopnostZacatekType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set
                Me.pracovniNeschopnostField = value
                ' Like the other setters here, it raises the event with no equality check.
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes the insured person: given name, surname and title, then either a birth date or a
    ''' birth number, then contact details. It implements INotifyPropertyChanged itself with its own
    ''' RaisePropertyChanged, instead of inheriting one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PojistenecDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing string for Jmeno. Nothing omits the element, while an empty string writes an
        ''' empty Jmeno element.
        ''' </summary>
        Private jmenoField As String
        
        Private prijmeniField As String
        
        ''' <summary>
        ''' Backing string for Titul. The same Nothing versus empty-string rule applies as for Jmeno
        ''' and Prijmeni.
        ''' </summary>
        Private titulField As String
        
        ''' <summary>
        ''' Typed Object because the element is a choice. The runtime type of the value picks the
        ''' element name.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Backing field for Kontakt. While it is Nothing, no Kontakt element appears after the
        ''' identity choice.
        ''' </summary>
        Private kontaktField As KontaktType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        ''' <summary>
        ''' Prijmeni follows Jmeno and precedes Titul in the output, as set by Order 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Titul() As String
            Get
                Return Me.titulField
            End Get
            Set
                Me.titulField = value
                Me.RaisePropertyChanged("Titul")
            End Set
        End Property
        
        ''' <summary>
        ''' A Date value is written as DatumNarozeni using xs:date, so any time part is dropped. A
        ''' String value is written as RodneCislo. Any other type makes XmlSerializer throw
        ''' InvalidOperationException, and Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DatumNarozeni", GetType(Date), DataType:="date", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=3)>  _
        Public Property Item() As Object
            Get
                ' Callers must test the runtime type, Date or String, to learn which of the two
                ' identifiers was set.
                Return Me.itemField
            End Get
            Set
                ' The value is not type-checked here. A wrong type is accepted silently and fails
                ' only later, when the object is serialized.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 places Kontakt after whichever identity element Item produced.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Kontakt() As KontaktType
            Get
                Return Me.kontaktField
            End Get
            Set
                Me.kontaktField = value
                Me.RaisePropertyChanged("Kontakt")
            End Set
        End Property
        
        ''' <summary>
        ''' Each setter in this class raises this event with its own property name after storing the
        ''' new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The handler is copied to a local first. That way, an unsubscribe between the check and
        ''' the call cannot cause a null invocation. PropertyChangedEvent is the backing field that
        ''' VB creates for the event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Not binds more loosely than Is, so this reads as Not (handler Is Nothing). The call
            ' is made only when at least one listener is attached.
            If (Not (propertyChangedHandler) Is Nothing) Then
                ' Handlers run synchronously, in subscription order. If one throws, the exception
                ' leaves the property setter after the field has already been assigned, and later
                ' handlers are skipped.
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Optional contact pair of phone and e-mail, both plain strings. Each is written only when it
    ''' is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class KontaktType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private telefonField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Telefon is written first, then E-mail, as set by Order 0 and 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        ''' <summary>
        ''' The element is named "E-mail" because a hyphen cannot appear in a VB identifier.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("E-mail", Order:=1)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                ' Stores the address text as given. No format check is made before it is
                ' serialized.
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        ''' <summary>
        ''' Same notification pattern as PojistenecDpnType: setters raise it after the field is
        ''' assigned.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Same test as in PojistenecDpnType. It is true only when some listener is subscribed.
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Abstract base for response payloads. XmlInclude registers the derived type, so the
    ''' serializer can read an xsi:type that names it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnPripravPodaniVystupDataType))>  _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Declared on the abstract base so that derived response payloads can notify through it
        ''' without declaring their own event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only this class and derived types such as
        ''' IkrDpnPripravPodaniVystupDataType can raise the event. Outside code can only subscribe.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Concrete response payload carrying the filing identifier and the result notice. It is
    ''' registered on IkrOdpovedDataAbstractType through XmlInclude, so it can be read where the
    ''' abstract type is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniVystupDataType
        Inherits MelvoVan.DpnPripravPodani.IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' IdPodani and OznameniVysledku are plain strings. Nothing omits the element.
        ''' </summary>
        Private idPodaniField As String
        
        ''' <summary>
        ''' Backing string for OznameniVysledku. It follows IdPodani in the output.
        ''' </summary>
        Private oznameniVysledkuField As String
        
        ''' <summary>
        ''' IdPodani is written first, as set by Order 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IdPodani() As String
            Get
                Return Me.idPodaniField
            End Get
            Set
                Me.idPodaniField = value
                ' Calls the RaisePropertyChanged inherited from IkrOdpovedDataAbstractType. That
                ' is why this class declares no event of its own.
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property OznameniVysledku() As String
            Get
                Return Me.oznameniVysledkuField
            End Get
            Set
                Me.oznameniVysledkuField = value
                ' Raised after the assignment, like every other setter in the file.
                Me.RaisePropertyChanged("OznameniVysledku")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One result detail: a sub-code under one of three element names, plus a description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the sub-code text. Which element name it is written under is decided by
        ''' itemElementNameField, not by this string.
        ''' </summary>
        Private itemField As String
        
        ''' <summary>
        ''' XmlChoiceIdentifier requires this member to be an enum. Left unassigned, it holds the
        ''' enum's default value, so Item goes out under whatever element name that value maps to.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType
        
        ''' <summary>
        ''' Backing string for Popis. Nothing omits the description element.
        ''' </summary>
        Private popisField As String
        
        ''' <summary>
        ''' Item is written under one of three names. ItemElementName chooses which one. The two
        ''' must be set together, or the code goes out under the wrong element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                ' Assigning Item does not touch ItemElementName. A new code keeps the previously
                ' chosen element name unless ItemElementName is set as well.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this from being written as its own element. Its only role is to select
        ''' the element name for Item.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                ' Item and ItemElementName raise separate events. A listener can observe the
                ' moment between the two assignments, when the code and its element name do not
                ' yet agree.
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        ''' <summary>
        ''' ItemElementName is ignored by the serializer, so Popis is written directly after the
        ''' sub-code element even though it carries Order 2.
        ''' </summary>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same handler-copy pattern as in PojistenecDpnType, kept per class because this type has
        ''' no base that provides it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Application-level status: one result code followed by any number of detail entries, each a
    ''' VysledekDetailType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This is a value type, so it is always written, even when never assigned.
        ''' </summary>
        Private vysledekKodField As AplikacniStatusKodType
        
        ''' <summary>
        ''' Array of details. Nothing and a zero-length array serialize the same way, so a reader
        ''' cannot tell which was set.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As AplikacniStatusKodType
            Get
                ' Returns the stored code. Because it is a value type, the caller gets its own
                ' copy.
                Return Me.vysledekKodField
            End Get
            Set
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property
        
        ''' <summary>
        ''' Each array entry is written as its own repeated VysledekDetail element with no wrapper.
        ''' Nothing or an empty array writes no elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As VysledekDetailType()
            Get
                ' Returns the array itself. Replacing an entry in place changes the data without
                ' raising PropertyChanged; only assigning a new array does.
                Return Me.vysledekDetailField
            End Get
            Set
                ' The array is stored as given. Later changes the caller makes to it through the
                ' same reference show up here.
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property
        
        ''' <summary>
        ''' Every setter in this class raises this event with its property name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Base of every response. XmlInclude lists the derived types the serializer must know to read
    ''' them by xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPripravPodaniOdpovedType))>  _
    Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing string for the verzeSluzby attribute.
        ''' </summary>
        Private verzeSluzbyField As String
        
        ''' <summary>
        ''' Serialized as an XML attribute on the response element, not as a child element. Nothing
        ''' omits the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                ' The literal keeps the lowercase spelling, so listeners must compare against
                ' verzeSluzby, not VerzeSluzby.
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared on the response base. The derived response types listed in XmlInclude can raise
        ''' it through the protected RaisePropertyChanged below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Listeners are notified only when any are attached. Otherwise the call is skipped and
            ' the setter only stores the value.
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
