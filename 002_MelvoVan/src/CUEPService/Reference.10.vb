' Defines data classes that XmlSerializer writes to and reads from the XML messages of a web
' service: a save response, a creation request that carries an XML-DSig signature, and records
' read back for items and vouchers. Each property's XmlElement, XmlArray or XmlIgnore attribute
' sets its element name, namespace and position, and the Order values set the element sequence the
' serializer writes and expects. Each setter stores its field and then calls RaisePropertyChanged,
' which notifies any bound listener. Derived classes have no event of their own. They call the
' base's protected RaisePropertyChanged and share its PropertyChanged event. XmlInclude on a base
' class lets a base-typed slot hold a derived instance, which is written with an xsi:type marker
' and read back as that derived type.
Namespace CUEPService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class ulozeni_dokladu_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' First element of the response (Order 0). It is a reference type with no nullable flag,
        ''' so Nothing means the Doklad element is neither written nor found on read.
        ''' </summary>
        Private dokladField As ulozeni_dokladu_doklad_odpoved_type
        
        ''' <summary>
        ''' Mapped with XmlElement rather than XmlArray, so the entries become repeated sibling
        ''' Chyba elements with no wrapper element. They are qualified with the common namespace,
        ''' not the class's own type namespace. A Nothing array writes no Chyba elements at all.
        ''' </summary>
        Private chybaField() As chyba_type
        
        ''' <summary>
        ''' Last element of the response (Order 2), also in the common namespace. Reordering the
        ''' Order values would change the element sequence and break matching against documents
        ''' built in the current order.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As ulozeni_dokladu_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                ' The field is written before the notification so that a handler reading Doklad
                ' inside the event already sees the new value.
                Me.dokladField = value
                ' Raised on every assignment, even when the new value equals the old one.
                ' Listeners must tolerate repeated notifications.
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", [Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                ' Returns the stored array reference itself. Replacing an item inside it changes
                ' the object without going through the setter, so no PropertyChanged is raised for
                ' that change.
                Return Me.chybaField
            End Get
            Set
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
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden PropertyChangedEvent field.
        ''' RaisePropertyChanged reads that field directly to get the current handler list.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by each setter after its field is stored. The property name is passed as a
        ''' literal string, so renaming a property means changing its string too, or bound listeners
        ''' stop matching it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first. If the last handler unsubscribes on another
            ' thread between the test and the call, the invocation still uses a non-null delegate
            ' and does not throw.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and a property set does nothing beyond
            ' the field write. This is also the case during deserialization, because the object
            ' has only just been created.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is the instance itself, and the args carry only the name. Handlers
                ' must read the new value back through the property.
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
    Partial Public Class zalozeni_predpisu_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Request counterpart of the response's Doklad, written first (Order 0). Nothing omits it
        ''' from the document.
        ''' </summary>
        Private dokladField As zalozeni_predpisu_epo_doklad_dotaz_type
        
        ''' <summary>
        ''' Written second and qualified with the common namespace, so the Zprava element carries a
        ''' different namespace from the enclosing request type.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' Written last (Order 2) in the XML-DSig namespace. The class only stores the
        ''' SignatureType object and does no signing or checking itself. Any later change to Doklad
        ''' or Zprava leaves an already stored signature unchanged.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zalozeni_predpisu_epo_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                ' Same store-then-notify sequence as in the response class, so handlers see the
                ' assigned value.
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
                ' Assigning a new signature object raises the event with the name Signature.
                ' Changes made inside the existing SignatureType do not raise it.
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
        
        ''' <summary>
        ''' This class has its own event because it inherits directly from Object and shares nothing
        ''' with the other classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same guarded invocation as in the response class. It is protected, so a derived partial
        ''' class could use it as well.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_zkraceny_vzp_epo_type))>  _
    Partial Public Class nacteni_zkraceny_zp_epo_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Decimal has no matching Specified flag here, so Mnozstvi is always written. A freshly
        ''' created instance writes 0, and a document without the element leaves it at 0.
        ''' </summary>
        Private mnozstviField As Decimal
        
        ''' <summary>
        ''' The string elements are omitted when Nothing. An empty string still writes an empty
        ''' element, so Nothing and empty string give different XML.
        ''' </summary>
        Private mjField As String
        
        Private kodField As String
        
        ''' <summary>
        ''' Nazev and the other strings follow positions 1 to 4. A derived instance writes these
        ''' base elements before its own.
        ''' </summary>
        Private nazevField As String
        
        Private navodField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Mnozstvi() As Decimal
            Get
                ' Returns the value type by copy. The field can only change through the setter, so
                ' every change goes through the notification.
                Return Me.mnozstviField
            End Get
            Set
                ' Assigning the same amount again still raises the event.
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Navod() As String
            Get
                Return Me.navodField
            End Get
            Set
                Me.navodField = value
                Me.RaisePropertyChanged("Navod")
            End Set
        End Property
        
        ''' <summary>
        ''' Also serves nacteni_zkraceny_vzp_epo_type. Its setters call this class's
        ''' RaisePropertyChanged, and its listeners subscribe here.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so the derived class can call it. The same null-guarded copy of the delegate
        ''' applies.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_zkraceny_vzp_epo_type
        Inherits nacteni_zkraceny_zp_epo_type
        
        ''' <summary>
        ''' Order restarts at 0 in this derived class. XmlSerializer writes the base elements
        ''' Mnozstvi through Navod first, then ID_ZP_EPO, then SeznamReklamaci.
        ''' </summary>
        Private iD_ZP_EPOField As String
        
        ''' <summary>
        ''' Mapped with XmlArray and XmlArrayItem. The items sit inside one SeznamReklamaci wrapper
        ''' as Reklamace children. Nothing writes no wrapper, while an empty array writes an empty
        ''' wrapper element.
        ''' </summary>
        Private seznamReklamaciField() As nacteni_zkraceny_vydej_epo_reklamace_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_ZP_EPO() As String
            Get
                Return Me.iD_ZP_EPOField
            End Get
            Set
                ' RaisePropertyChanged is inherited from the base class. The notification reaches
                ' handlers attached to the base's PropertyChanged event.
                Me.iD_ZP_EPOField = value
                Me.RaisePropertyChanged("ID_ZP_EPO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Reklamace", IsNullable:=false)>  _
        Public Property SeznamReklamaci() As nacteni_zkraceny_vydej_epo_reklamace_odpoved_type()
            Get
                ' Like the other array getters, this returns the live array. Edits to its items
                ' are not announced.
                Return Me.seznamReklamaciField
            End Get
            Set
                Me.seznamReklamaciField = value
                ' Fires only when a whole new array is assigned, not when entries are added or
                ' replaced.
                Me.RaisePropertyChanged("SeznamReklamaci")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_zkraceny_vydej_epo_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Ten elements follow in the fixed sequence 0 to 9. The two identifier strings are omitted
        ''' when Nothing.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private iD_Dokladu_EPOField As String
        
        ''' <summary>
        ''' Mapped with DataType "date", so only the calendar date is written. Reading gives
        ''' midnight of that date. For example, a value of the 5th at 14:30 is written as the 5th
        ''' alone and read back as the 5th at 00:00.
        ''' </summary>
        Private datumVydejeField As DateTime
        
        Private nazevPZSField As String
        
        Private jmenoVydavajicihoField As String
        
        ''' <summary>
        ''' Holds the derived item type. Each entry is written as a repeated sibling VZPL element
        ''' with no wrapper, containing the base elements first and then the derived ones.
        ''' </summary>
        Private vZPLField() As nacteni_zkraceny_vzp_epo_type
        
        Private poznField As String
        
        ''' <summary>
        ''' Zmena and Zalozeni have no DataType, so they map to a full date-time with the time part.
        ''' They are DateTime with no Specified flag, so both are always written. An unset value is
        ''' written as DateTime.MinValue.
        ''' </summary>
        Private zmenaField As DateTime
        
        Private zalozeniField As DateTime
        
        ''' <summary>
        ''' Taken from the common namespace and placed last. Nothing omits it.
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
        Public Property DatumVydeje() As DateTime
            Get
                ' Returns the stored date. A time part assigned in code stays here until the next
                ' serialization drops it.
                Return Me.datumVydejeField
            End Get
            Set
                ' Any time component assigned is kept in memory but lost on the next write.
                Me.datumVydejeField = value
                Me.RaisePropertyChanged("DatumVydeje")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JmenoVydavajiciho() As String
            Get
                Return Me.jmenoVydavajicihoField
            End Get
            Set
                Me.jmenoVydavajicihoField = value
                Me.RaisePropertyChanged("JmenoVydavajiciho")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("VZPL", Order:=5)>  _
        Public Property VZPL() As nacteni_zkraceny_vzp_epo_type()
            Get
                ' Returns the live array of derived items, so item edits bypass notification.
                Return Me.vZPLField
            End Get
            Set
                Me.vZPLField = value
                Me.RaisePropertyChanged("VZPL")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Zmena() As DateTime
            Get
                ' When read from a document, Zmena keeps whatever offset or kind the serializer
                ' parses.
                Return Me.zmenaField
            End Get
            Set
                Me.zmenaField = value
                Me.RaisePropertyChanged("Zmena")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Zalozeni() As DateTime
            Get
                ' Zalozeni follows the same date-time mapping as Zmena and is never omitted.
                Return Me.zalozeniField
            End Get
            Set
                Me.zalozeniField = value
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=9)>  _
        Public Property Zruseni() As zruseni_type
            Get
                ' Returns the stored reference, or Nothing when the element was absent.
                Return Me.zruseniField
            End Get
            Set
                Me.zruseniField = value
                Me.RaisePropertyChanged("Zruseni")
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by the three derived voucher classes, which raise through the base method below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same guarded pattern. The derived classes rely on it being protected rather than
        ''' private.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_poukaz_lecebna_epo_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_poukaz_opticka_epo_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_poukaz_foniatricka_epo_type))>  _
    Partial Public Class nacteni_poukaz_epo_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Entries are written as repeated ZPL siblings (Order 0) with no wrapper. Derived classes
        ''' add their elements after the ZPL list, because base members are written first.
        ''' </summary>
        Private zPLField() As nacteni_poukaz_zdrav_prostredek_epo_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ZPL", Order:=0)>  _
        Public Property ZPL() As nacteni_poukaz_zdrav_prostredek_epo_type()
            Get
                ' Returns the live array. Replacing an entry raises nothing.
                Return Me.zPLField
            End Get
            Set
                Me.zPLField = value
                Me.RaisePropertyChanged("ZPL")
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners of any derived voucher subscribe to this one event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Derived setters reach this through inheritance. The null-guarded copy makes a set with
        ''' no listeners a plain field write.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_poukaz_lecebna_epo_type
        Inherits nacteni_poukaz_epo_type
        
        ''' <summary>
        ''' Optional string, omitted when Nothing. It is written right after the inherited ZPL list.
        ''' </summary>
        Private stupenInkontinenceField As String
        
        ''' <summary>
        ''' Enum values cannot be Nothing, so this field is paired with docasnaFieldSpecified.
        ''' XmlSerializer writes Docasna only when the flag is True, and sets the flag to True when
        ''' it reads the element.
        ''' </summary>
        Private docasnaField As lecebna_pomucka_docasna
        
        ''' <summary>
        ''' Defaults to False. Setting Docasna without also setting DocasnaSpecified to True leaves
        ''' the element out of the output.
        ''' </summary>
        Private docasnaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The flag is needed to tell an explicit 0 months from an absent element. For example, a
        ''' value of 0 with the flag True writes 0, while the same value with the flag False writes
        ''' nothing.
        ''' </summary>
        Private docasnaPocetMesicuField As Decimal
        
        Private docasnaPocetMesicuFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Boolean alone cannot tell False from an absent element. The paired flag records which
        ''' case applies.
        ''' </summary>
        Private vlastnikZPField As Boolean
        
        Private vlastnikZPFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same optional-enum pairing as Docasna. An unset value is the enum's zero member.
        ''' </summary>
        Private repasovanaField As lecebna_pomucka_repasovana
        
        Private repasovanaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string, so no flag is needed. Nothing omits it.
        ''' </summary>
        Private iCPDelegujicihoOLField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property StupenInkontinence() As String
            Get
                Return Me.stupenInkontinenceField
            End Get
            Set
                Me.stupenInkontinenceField = value
                Me.RaisePropertyChanged("StupenInkontinence")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Docasna() As lecebna_pomucka_docasna
            Get
                ' Returns the value even when DocasnaSpecified is False. Callers should check the
                ' flag before trusting it.
                Return Me.docasnaField
            End Get
            Set
                Me.docasnaField = value
                Me.RaisePropertyChanged("Docasna")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocasnaSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. It only steers whether Docasna
                ' is written.
                Return Me.docasnaFieldSpecified
            End Get
            Set
                ' Setting the flag raises its own notification, separate from the one for Docasna.
                ' The two setters do not update each other.
                Me.docasnaFieldSpecified = value
                Me.RaisePropertyChanged("DocasnaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property DocasnaPocetMesicu() As Decimal
            Get
                ' Without the flag this returns 0 whether the element was absent or was read as
                ' zero.
                Return Me.docasnaPocetMesicuField
            End Get
            Set
                Me.docasnaPocetMesicuField = value
                Me.RaisePropertyChanged("DocasnaPocetMesicu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocasnaPocetMesicuSpecified() As Boolean
            Get
                ' The flag tells an explicit 0 from an absent element when reading.
                Return Me.docasnaPocetMesicuFieldSpecified
            End Get
            Set
                Me.docasnaPocetMesicuFieldSpecified = value
                Me.RaisePropertyChanged("DocasnaPocetMesicuSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property VlastnikZP() As Boolean
            Get
                ' Returns False both for an absent element and for an explicit False.
                ' VlastnikZPSpecified tells the two apart.
                Return Me.vlastnikZPField
            End Get
            Set
                Me.vlastnikZPField = value
                Me.RaisePropertyChanged("VlastnikZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VlastnikZPSpecified() As Boolean
            Get
                ' Must be set to True by callers for VlastnikZP to be written, even when its value
                ' is True.
                Return Me.vlastnikZPFieldSpecified
            End Get
            Set
                Me.vlastnikZPFieldSpecified = value
                Me.RaisePropertyChanged("VlastnikZPSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Repasovana() As lecebna_pomucka_repasovana
            Get
                ' Holds the enum's zero member until set or read.
                Return Me.repasovanaField
            End Get
            Set
                Me.repasovanaField = value
                Me.RaisePropertyChanged("Repasovana")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RepasovanaSpecified() As Boolean
            Get
                ' When False, Repasovana is skipped on write regardless of its value.
                Return Me.repasovanaFieldSpecified
            End Get
            Set
                Me.repasovanaFieldSpecified = value
                Me.RaisePropertyChanged("RepasovanaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property ICPDelegujicihoOL() As String
            Get
                ' Written last in this class (Order 5), after all the optional flagged elements.
                Return Me.iCPDelegujicihoOLField
            End Get
            Set
                Me.iCPDelegujicihoOLField = value
                Me.RaisePropertyChanged("ICPDelegujicihoOL")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_poukaz_opticka_epo_type
        Inherits nacteni_poukaz_epo_type
        
        ''' <summary>
        ''' Optical voucher elements follow the inherited ZPL list, starting again from Order 0.
        ''' </summary>
        Private typPomuckyField As String
        
        ''' <summary>
        ''' Optional enum, paired with vzdalenostFieldSpecified so the element is written only when
        ''' that flag is True.
        ''' </summary>
        Private vzdalenostField As optika_vzdalenost
        
        Private vzdalenostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same optional-enum pairing, here with bifokalniTypFieldSpecified.
        ''' </summary>
        Private bifokalniTypField As optika_bifokalni_typ
        
        Private bifokalniTypFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional string, omitted when Nothing.
        ''' </summary>
        Private absorpcniVrstvaField As String
        
        ''' <summary>
        ''' PraveOko and LeveOko share one type. Each is omitted independently when Nothing, so a
        ''' voucher may carry one eye, both, or neither.
        ''' </summary>
        Private praveOkoField As ulozeni_oko_type
        
        Private leveOkoField As ulozeni_oko_type
        
        ''' <summary>
        ''' Mapped with XmlArray and XmlArrayItem. The codes sit inside a ProvedeniSkel wrapper as
        ''' Kod children. Nothing omits the wrapper, while an empty array writes it empty.
        ''' </summary>
        Private provedeniSkelField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property TypPomucky() As String
            Get
                Return Me.typPomuckyField
            End Get
            Set
                Me.typPomuckyField = value
                Me.RaisePropertyChanged("TypPomucky")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Vzdalenost() As optika_vzdalenost
            Get
                ' Returns the enum's zero member when unset. Check VzdalenostSpecified before
                ' relying on it.
                Return Me.vzdalenostField
            End Get
            Set
                Me.vzdalenostField = value
                Me.RaisePropertyChanged("Vzdalenost")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VzdalenostSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag out of the XML. It is set to True when the element is
                ' read.
                Return Me.vzdalenostFieldSpecified
            End Get
            Set
                Me.vzdalenostFieldSpecified = value
                Me.RaisePropertyChanged("VzdalenostSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BifokalniTyp() As optika_bifokalni_typ
            Get
                ' Meaningful only when BifokalniTypSpecified is True.
                Return Me.bifokalniTypField
            End Get
            Set
                Me.bifokalniTypField = value
                Me.RaisePropertyChanged("BifokalniTyp")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BifokalniTypSpecified() As Boolean
            Get
                ' Must be set explicitly by callers. Assigning BifokalniTyp does not set it.
                Return Me.bifokalniTypFieldSpecified
            End Get
            Set
                Me.bifokalniTypFieldSpecified = value
                Me.RaisePropertyChanged("BifokalniTypSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property AbsorpcniVrstva() As String
            Get
                Return Me.absorpcniVrstvaField
            End Get
            Set
                Me.absorpcniVrstvaField = value
                Me.RaisePropertyChanged("AbsorpcniVrstva")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PraveOko() As ulozeni_oko_type
            Get
                ' Returns the stored eye object. Changes made inside it raise no notification
                ' here.
                Return Me.praveOkoField
            End Get
            Set
                Me.praveOkoField = value
                Me.RaisePropertyChanged("PraveOko")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property LeveOko() As ulozeni_oko_type
            Get
                ' Left eye data, written after the right eye (Order 5).
                Return Me.leveOkoField
            End Get
            Set
                Me.leveOkoField = value
                Me.RaisePropertyChanged("LeveOko")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=6),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Kod", IsNullable:=false)>  _
        Public Property ProvedeniSkel() As String()
            Get
                ' Returns the live string array, so item edits are not announced.
                Return Me.provedeniSkelField
            End Get
            Set
                Me.provedeniSkelField = value
                Me.RaisePropertyChanged("ProvedeniSkel")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_poukaz_foniatricka_epo_type
        Inherits nacteni_poukaz_epo_type
        
        ''' <summary>
        ''' The only element this voucher type adds. It is written after the inherited ZPL entries.
        ''' </summary>
        Private indikacniSkupinaField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IndikacniSkupina() As String
            Get
                ' Returns Nothing when the element was absent from the read document.
                Return Me.indikacniSkupinaField
            End Get
            Set
                ' The notification goes through the inherited RaisePropertyChanged to handlers
                ' attached on the base class's event.
                Me.indikacniSkupinaField = value
                Me.RaisePropertyChanged("IndikacniSkupina")
            End Set
        End Property
    End Class
    
End Namespace
