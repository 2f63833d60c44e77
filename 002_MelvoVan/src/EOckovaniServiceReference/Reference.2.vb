' Defines data classes that XmlSerializer writes and reads as fixed-order XML element sequences.
' Every property setter stores the value in a private backing field and then raises
' PropertyChanged, so bound views refresh. vypis_provedeneho_ockovani_doklad_odpoved_type is the
' outermost type here. It holds one lz_totoznost_type, which nests a jmeno_osoby_type, and two
' wrapped arrays of lz_nacteni_ockujici_type and lz_nacteni_ockovani_doklad_odpoved_type. Both
' ..._doklad_odpoved_type classes extend nacteni_ockovani_doklad_base, which carries the shared
' record elements, a repeated ockovani_davka_doklad_type list, and the single event and raise
' helper that the subclasses reuse. Optional Date and similar members use a paired XxxSpecified
' Boolean, which callers must set together with the value.
Namespace EOckovaniServiceReference
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class jmeno_osoby_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Two string elements, Prijmeni then Jmena, written in the class's XML namespace. A member
        ''' left as Nothing is omitted on write, while an empty string produces an empty element.
        ''' Because Order is used, every serialized member in this class must carry an Order value.
        ''' </summary>
        Private prijmeniField As String
        
        Private jmenaField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                ' No comparison with the old value is made, so assigning the same string again
                ' still raises the event. The name passed must match the property name exactly,
                ' because binding listeners match on that string.
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Jmena() As String
            Get
                Return Me.jmenaField
            End Get
            Set
                Me.jmenaField = value
                Me.RaisePropertyChanged("Jmena")
            End Set
        End Property
        
        ''' <summary>
        ''' VB keeps the subscriber list in a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly. It stays Nothing until the first handler attaches.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first. If another thread removes the last handler
            ' between the check and the call, the local copy still holds a valid delegate, so no
            ' null reference is invoked.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread before the setter returns,
                ' with this instance as the sender.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class lz_nacteni_ockujici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Seven elements with Order 0 through 6. Uzivatel is qualified in the common namespace
        ''' even though the class itself sits in the cuzo namespace, so its element name carries a
        ''' different namespace on the wire. Uzivatel and PZS are nested objects, and the rest are
        ''' plain strings.
        ''' </summary>
        Private uzivatelField As identifikovana_osoba_type
        
        Private iCZField As String
        
        Private iCPField As String
        
        Private pZSField As lz_identifikovany_poskytovatel_type
        
        Private telefonField As String
        
        Private emailField As String
        
        Private odbornostField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Uzivatel() As identifikovana_osoba_type
            Get
                Return Me.uzivatelField
            End Get
            Set
                ' Only the reference is stored. Later changes made inside the assigned object do
                ' not raise Uzivatel on this instance; only assigning a different object does.
                Me.uzivatelField = value
                Me.RaisePropertyChanged("Uzivatel")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ICZ() As String
            Get
                Return Me.iCZField
            End Get
            Set
                ' ICZ and ICP accept any string, with no length or format check here. Nothing
                ' omits the element, and an empty string writes an empty one.
                Me.iCZField = value
                Me.RaisePropertyChanged("ICZ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PZS() As lz_identifikovany_poskytovatel_type
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
                Me.RaisePropertyChanged("PZS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                ' Telefon and Email are stored exactly as given. Nothing in this class checks
                ' their format before they are serialized.
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Odbornost() As String
            Get
                Return Me.odbornostField
            End Get
            Set
                ' Odbornost holds the last position, Order 6. A new element added after it needs
                ' Order 7, because once any member uses Order, all serialized members must.
                Me.odbornostField = value
                Me.RaisePropertyChanged("Odbornost")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class lz_totoznost_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The nested name object is written in the common namespace, followed by the birth date.
        ''' The date is optional and controlled through DatumNarozeniSpecified, because a Date
        ''' member can never be Nothing.
        ''' </summary>
        Private jmenoField As jmeno_osoby_type
        
        Private datumNarozeniField As Date
        
        Private datumNarozeniFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Jmeno() As jmeno_osoby_type
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumNarozeni() As Date
            Get
                Return Me.datumNarozeniField
            End Get
            Set
                ' DataType date writes only the calendar part. For example, a value of 17 May 1980
                ' 14:30 is written as 1980-05-17. Setting this property does not set
                ' DatumNarozeniSpecified, so without that flag the element is still left out.
                Me.datumNarozeniField = value
                Me.RaisePropertyChanged("DatumNarozeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumNarozeniSpecified() As Boolean
            Get
                ' XmlSerializer checks this flag by name convention. When it is False,
                ' DatumNarozeni is skipped on write even if a date is stored. On read, the
                ' serializer sets it to True when the element is present. XmlIgnore keeps the flag
                ' itself out of the XML, and it starts as False.
                Return Me.datumNarozeniFieldSpecified
            End Get
            Set
                ' This setter raises its own event. Setting the date and then the flag therefore
                ' produces two notifications, in the order the caller made the assignments.
                Me.datumNarozeniFieldSpecified = value
                Me.RaisePropertyChanged("DatumNarozeniSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Pacient is written first, then the two lists. Each list is written as a wrapper element
        ''' containing one child per array item.
        ''' </summary>
        Private pacientField As lz_totoznost_type
        
        Private ockujiciSeznamField() As lz_nacteni_ockujici_type
        
        Private ockovaniSeznamField() As lz_nacteni_ockovani_doklad_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As lz_totoznost_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Ockujici", IsNullable:=false)>  _
        Public Property OckujiciSeznam() As lz_nacteni_ockujici_type()
            Get
                ' XmlArray produces a wrapper such as
                ' <OckujiciSeznam><Ockujici>…</Ockujici></OckujiciSeznam>. A Nothing array omits
                ' the wrapper, and an empty array writes an empty wrapper. With IsNullable false,
                ' Nothing entries are not written, so an array of 3 containing one Nothing yields
                ' 2 Ockujici children.
                Return Me.ockujiciSeznamField
            End Get
            Set
                ' The array is kept by reference. Replacing an item inside it raises nothing; only
                ' assigning a new array raises OckujiciSeznam.
                Me.ockujiciSeznamField = value
                Me.RaisePropertyChanged("OckujiciSeznam")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=2),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Ockovani", IsNullable:=false)>  _
        Public Property OckovaniSeznam() As lz_nacteni_ockovani_doklad_odpoved_type()
            Get
                ' Each child element is named Ockovani and is read back as
                ' lz_nacteni_ockovani_doklad_odpoved_type. These items carry KodOckujiciho on top
                ' of the base record fields.
                Return Me.ockovaniSeznamField
            End Get
            Set
                Me.ockovaniSeznamField = value
                Me.RaisePropertyChanged("OckovaniSeznam")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class lz_nacteni_ockovani_doklad_odpoved_type
        Inherits nacteni_ockovani_doklad_base
        
        ''' <summary>
        ''' Adds one element to the base record. XmlSerializer writes base-class members before
        ''' derived ones, so the sequence is the base elements Kod through Zmena, then
        ''' KodOckujiciho. Its Order 0 only ranks it among this class's own members.
        ''' </summary>
        Private kodOckujicihoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property KodOckujiciho() As String
            Get
                Return Me.kodOckujicihoField
            End Get
            Set
                Me.kodOckujicihoField = value
                ' RaisePropertyChanged and the PropertyChanged event are inherited from
                ' nacteni_ockovani_doklad_base. Subscribers therefore attach to the base event and
                ' receive KodOckujiciho changes through it.
                Me.RaisePropertyChanged("KodOckujiciho")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(lz_nacteni_ockovani_doklad_odpoved_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_ockovani_doklad_odpoved_type))>  _
    Public Class nacteni_ockovani_doklad_base
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' XmlInclude registers both subclasses. Where this base type is declared, the serializer
        ''' can then accept and write either subclass, marking it with xsi:type. The class carries
        ''' 18 serialized elements, Order 0 to 17. UhradaSpecified and ExspiraceSpecified are the
        ''' only optional-value flags among them.
        ''' </summary>
        Private kodField As String
        
        Private nazevField As String
        
        Private mnozstviField As Decimal
        
        Private mjField As String
        
        Private davkaField() As ockovani_davka_doklad_type
        
        Private uhradaField As uhrada_type
        
        Private uhradaFieldSpecified As Boolean
        
        Private datumAplikaceField As Date
        
        Private exspiraceField As Date
        
        Private exspiraceFieldSpecified As Boolean
        
        Private sarzeField As String
        
        Private cestaPodaniField As String
        
        Private mistoPodaniField As nacteni_ockovani_doklad_baseMistoPodani
        
        Private stranaPodaniField As nacteni_ockovani_doklad_baseStranaPodani
        
        Private kvadrantPodaniField As nacteni_ockovani_doklad_baseKvadrantPodani
        
        Private puvodField As nacteni_ockovani_doklad_basePuvod
        
        Private ockovaciSchemaField As String
        
        Private poznField As String
        
        Private zalozeniField As Date
        
        Private zmenaField As Date
        
        '''<remarks/>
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
        Public Property Mnozstvi() As Decimal
            Get
                ' Mnozstvi is a Decimal with no Specified flag, so it is always written. If it is
                ' never set, it goes out as 0.
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property MJ() As String
            Get
                Return Me.mjField
            End Get
            Set
                Me.mjField = value
                Me.RaisePropertyChanged("MJ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=4)>  _
        Public Property Davka() As ockovani_davka_doklad_type()
            Get
                ' XmlElement on an array gives no wrapper. Each item becomes a repeated Davka
                ' element placed directly between MJ and Uhrada, so two doses produce two
                ' consecutive Davka elements. A Nothing or empty array writes no Davka element at
                ' all.
                Return Me.davkaField
            End Get
            Set
                Me.davkaField = value
                Me.RaisePropertyChanged("Davka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Uhrada() As uhrada_type
            Get
                Return Me.uhradaField
            End Get
            Set
                ' Assigning Uhrada alone does not put it on the wire. The element is written only
                ' while UhradaSpecified is True, so both must be set.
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
                ' XmlSerializer sets this flag to True on read when an Uhrada element is present.
                ' When the element is absent, the flag keeps its previous value.
                Me.uhradaFieldSpecified = value
                Me.RaisePropertyChanged("UhradaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumAplikace() As Date
            Get
                Return Me.datumAplikaceField
            End Get
            Set
                ' DatumAplikace has no Specified flag and is always written as a date. An instance
                ' that never sets it sends 0001-01-01, the default Date value.
                Me.datumAplikaceField = value
                Me.RaisePropertyChanged("DatumAplikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=7)>  _
        Public Property Exspirace() As Date
            Get
                Return Me.exspiraceField
            End Get
            Set
                ' Exspirace is optional. Its date-only value is written only when
                ' ExspiraceSpecified is True, which setting this property does not do by itself.
                Me.exspiraceField = value
                Me.RaisePropertyChanged("Exspirace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExspiraceSpecified() As Boolean
            Get
                Return Me.exspiraceFieldSpecified
            End Get
            Set
                Me.exspiraceFieldSpecified = value
                Me.RaisePropertyChanged("ExspiraceSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property MistoPodani() As nacteni_ockovani_doklad_baseMistoPodani
            Get
                Return Me.mistoPodaniField
            End Get
            Set
                ' MistoPodani, StranaPodani, KvadrantPodani and Puvod occupy Order 10 to 13. They
                ' are written strictly in that sequence, whatever order the caller assigns them
                ' in.
                Me.mistoPodaniField = value
                Me.RaisePropertyChanged("MistoPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property StranaPodani() As nacteni_ockovani_doklad_baseStranaPodani
            Get
                Return Me.stranaPodaniField
            End Get
            Set
                Me.stranaPodaniField = value
                Me.RaisePropertyChanged("StranaPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property KvadrantPodani() As nacteni_ockovani_doklad_baseKvadrantPodani
            Get
                Return Me.kvadrantPodaniField
            End Get
            Set
                Me.kvadrantPodaniField = value
                Me.RaisePropertyChanged("KvadrantPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property Puvod() As nacteni_ockovani_doklad_basePuvod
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
        Public Property OckovaciSchema() As String
            Get
                Return Me.ockovaciSchemaField
            End Get
            Set
                ' OckovaciSchema and Pozn are free strings written as given. Nothing omits each
                ' element.
                Me.ockovaciSchemaField = value
                Me.RaisePropertyChanged("OckovaciSchema")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property Zalozeni() As Date
            Get
                Return Me.zalozeniField
            End Get
            Set
                ' Zalozeni and Zmena have no DataType, so unlike DatumAplikace they are written as
                ' full dateTime values including the time. They have no Specified flag, so both
                ' always appear, as 0001-01-01T00:00:00 when unset.
                Me.zalozeniField = value
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property Zmena() As Date
            Get
                Return Me.zmenaField
            End Get
            Set
                Me.zmenaField = value
                Me.RaisePropertyChanged("Zmena")
            End Set
        End Property
        
        ''' <summary>
        ''' This single event serves this class and both subclasses, because neither subclass
        ''' declares its own.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The helper is Protected so that subclass setters can raise through this class's event.
        ''' The event itself cannot be raised directly from a derived class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class ockovani_davka_doklad_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' One dose entry. PoradiDavky is a String and is not parsed as a number. The two next-dose
        ''' dates each have their own Specified flag, so an entry can carry only the From date, only
        ''' the To date, both, or neither.
        ''' </summary>
        Private onemocneniField As String
        
        Private poradiDavkyField As String
        
        Private datumPristiDavkyOdField As Date
        
        Private datumPristiDavkyOdFieldSpecified As Boolean
        
        Private datumPristiDavkyDoField As Date
        
        Private datumPristiDavkyDoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Onemocneni() As String
            Get
                Return Me.onemocneniField
            End Get
            Set
                Me.onemocneniField = value
                Me.RaisePropertyChanged("Onemocneni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PoradiDavky() As String
            Get
                Return Me.poradiDavkyField
            End Get
            Set
                Me.poradiDavkyField = value
                Me.RaisePropertyChanged("PoradiDavky")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumPristiDavkyOd() As Date
            Get
                Return Me.datumPristiDavkyOdField
            End Get
            Set
                ' Setting DatumPristiDavkyOd does not set DatumPristiDavkyOdSpecified. Without the
                ' flag, the date is not written, and only the date part is kept when it is.
                Me.datumPristiDavkyOdField = value
                Me.RaisePropertyChanged("DatumPristiDavkyOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPristiDavkyOdSpecified() As Boolean
            Get
                Return Me.datumPristiDavkyOdFieldSpecified
            End Get
            Set
                ' On read, XmlSerializer sets this to True only when DatumPristiDavkyOd is present
                ' in the XML.
                Me.datumPristiDavkyOdFieldSpecified = value
                Me.RaisePropertyChanged("DatumPristiDavkyOdSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property DatumPristiDavkyDo() As Date
            Get
                Return Me.datumPristiDavkyDoField
            End Get
            Set
                ' Same pairing for the To date: DatumPristiDavkyDoSpecified must be True for this
                ' value to appear in the output.
                Me.datumPristiDavkyDoField = value
                Me.RaisePropertyChanged("DatumPristiDavkyDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPristiDavkyDoSpecified() As Boolean
            Get
                Return Me.datumPristiDavkyDoFieldSpecified
            End Get
            Set
                Me.datumPristiDavkyDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumPristiDavkyDoSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class nacteni_ockovani_doklad_odpoved_type
        Inherits nacteni_ockovani_doklad_base
        
        ''' <summary>
        ''' Second subclass of the base record. Its own elements ID_Dokladu, Pacient and Ockujici
        ''' follow all base elements in that order. The base class's XmlInclude names this type, so
        ''' it can be written where the base type is declared.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private pacientField As nacteni_pacient_type
        
        Private ockujiciField As ulozeni_ockujici_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' Raised through the inherited helper, so listeners on the base event see
                ' ID_Dokladu changes.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Ockujici() As ulozeni_ockujici_type
            Get
                Return Me.ockujiciField
            End Get
            Set
                ' Only the reference to the nested object is stored. Changes inside it are not
                ' reported through this property.
                Me.ockujiciField = value
                Me.RaisePropertyChanged("Ockujici")
            End Set
        End Property
    End Class
    
End Namespace
