' Defines classes that System.Xml.Serialization.XmlSerializer maps to and from elements of the
' cuep XML namespace: a provedeni_schvaleni_predpisu document with its zamena line items, a query
' that wraps that document with a message header, a response that lists document identifiers, and
' a query bounded by two dates. Each public property maps to one XML element, and its Order value
' fixes where that element appears among its siblings. Every setter stores the new value first and
' then raises PropertyChanged with the property's own name. Optional value-typed elements are
' paired with an XmlIgnore Boolean flag; the serializer writes the element only when the flag is
' set, and sets the flag when it reads the element. The three zamena classes share one base class
' that owns the change event, so the two derived types notify through the inherited protected
' raiser.
Option Strict On
Option Explicit On


Namespace CUEPService
    
    ''' <summary>
    ''' Carries 22 serialized elements, numbered Order 0 through 21, plus nine ignored Specified
    ''' flags. Changing an Order value or inserting a property between existing ones changes the
    ''' element order in the XML, and a receiver that validates against a fixed sequence would then
    ''' reject the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class provedeni_schvaleni_predpisu_doklad_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Reference-typed fields like this one have no companion flag: when the value is Nothing,
        ''' XmlSerializer leaves the element out of the output.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' No Specified flag pairs with this enum field, so the element is always written; an
        ''' instance whose StavSchvaleni was never assigned sends the enum's zero value.
        ''' </summary>
        Private stavSchvaleniField As schvaleni_stav_schvalovani_poukazu
        
        Private stanoviskoField As String
        
        ''' <summary>
        ''' Defaults to 0. While zadankaZPFieldSpecified is False the element is omitted, so a
        ''' receiver can tell an absent value from a real 0.
        ''' </summary>
        Private zadankaZPField As Integer
        
        ''' <summary>
        ''' This follows the serializer's Specified convention: for ZadankaZP = 5 with this flag
        ''' False, no ZadankaZP element is written. After deserialization the flag is True only if
        ''' the element was present in the input.
        ''' </summary>
        Private zadankaZPFieldSpecified As Boolean
        
        Private vydejnaICZField As String
        
        Private evidencniCisloZPField As String
        
        ''' <summary>
        ''' Date fields default to Date.MinValue. The property's DataType "date" writes only the
        ''' calendar day, so any time of day is dropped on the wire and reads back as midnight.
        ''' </summary>
        Private datumPredbezneSchvaleniField As Date
        
        Private datumPredbezneSchvaleniFieldSpecified As Boolean
        
        Private datumOmezeniField As Date
        
        Private datumOmezeniFieldSpecified As Boolean
        
        Private datumVyjadreniZPField As Date
        
        Private datumVyjadreniZPFieldSpecified As Boolean
        
        Private poznamkaZPProPredepisujicihoField As String
        
        Private jmenoField As jmeno_osoby_type
        
        Private zpField As String
        
        Private pozadovanaUhradaField As Decimal
        
        Private pozadovanaUhradaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each array item becomes its own ZamenaZdravotniPojistovna element with no wrapper around
        ''' them. A Nothing or empty array writes no such elements.
        ''' </summary>
        Private zamenaZdravotniPojistovnaField() As zamena_zp_ulozeni_type
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        Private upresneniNotifikaceField As upresneni_notifikace_schvalovani_poukazu
        
        Private upresneniNotifikaceFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paired with notifikovatVydejnuFieldSpecified, this gives three states on the wire:
        ''' element absent, false or true. A False value is only sent when the flag is also True.
        ''' </summary>
        Private notifikovatVydejnuField As Boolean
        
        Private notifikovatVydejnuFieldSpecified As Boolean
        
        Private vydejnaEmailField As String
        
        Private zdravotniPojistovnaKontaktEmailField As String
        
        Private vlastnikZPField As Boolean
        
        Private vlastnikZPFieldSpecified As Boolean
        
        Private blokovatProVydejnuField As Boolean
        
        Private blokovatProVydejnuFieldSpecified As Boolean
        
        Private vydejnaICOField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' The field is assigned before the event fires, so a handler that reads ID_Dokladu
                ' already sees the new value. The event fires on every assignment, even when the
                ' value does not change.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property StavSchvaleni() As schvaleni_stav_schvalovani_poukazu
            Get
                Return Me.stavSchvaleniField
            End Get
            Set
                Me.stavSchvaleniField = value
                ' The string passed must match the property name exactly. Listeners such as data
                ' bindings use it to decide which property to refresh, so a misspelling silently
                ' stops their updates.
                Me.RaisePropertyChanged("StavSchvaleni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Stanovisko() As String
            Get
                Return Me.stanoviskoField
            End Get
            Set
                Me.stanoviskoField = value
                Me.RaisePropertyChanged("Stanovisko")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ZadankaZP() As Integer
            Get
                Return Me.zadankaZPField
            End Get
            Set
                ' Assigning ZadankaZP does not touch ZadankaZPSpecified. Callers that want the
                ' value sent must set both properties, or the element is left out.
                Me.zadankaZPField = value
                Me.RaisePropertyChanged("ZadankaZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ZadankaZPSpecified() As Boolean
            Get
                Return Me.zadankaZPFieldSpecified
            End Get
            Set
                Me.zadankaZPFieldSpecified = value
                ' Flag changes raise their own notification under the flag's name, separately from
                ' the value property.
                Me.RaisePropertyChanged("ZadankaZPSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property VydejnaICZ() As String
            Get
                Return Me.vydejnaICZField
            End Get
            Set
                Me.vydejnaICZField = value
                Me.RaisePropertyChanged("VydejnaICZ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property EvidencniCisloZP() As String
            Get
                Return Me.evidencniCisloZPField
            End Get
            Set
                Me.evidencniCisloZPField = value
                Me.RaisePropertyChanged("EvidencniCisloZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumPredbezneSchvaleni() As Date
            Get
                Return Me.datumPredbezneSchvaleniField
            End Get
            Set
                ' Only the day survives serialization: a value that also holds an afternoon time
                ' is written as that day alone. The element itself appears only when
                ' DatumPredbezneSchvaleniSpecified is True.
                Me.datumPredbezneSchvaleniField = value
                Me.RaisePropertyChanged("DatumPredbezneSchvaleni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPredbezneSchvaleniSpecified() As Boolean
            Get
                Return Me.datumPredbezneSchvaleniFieldSpecified
            End Get
            Set
                Me.datumPredbezneSchvaleniFieldSpecified = value
                Me.RaisePropertyChanged("DatumPredbezneSchvaleniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=7)>  _
        Public Property DatumOmezeni() As Date
            Get
                Return Me.datumOmezeniField
            End Get
            Set
                ' Like the other dates, this value is sent only when DatumOmezeniSpecified is set;
                ' assigning a date alone leaves the element out.
                Me.datumOmezeniField = value
                Me.RaisePropertyChanged("DatumOmezeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumOmezeniSpecified() As Boolean
            Get
                Return Me.datumOmezeniFieldSpecified
            End Get
            Set
                Me.datumOmezeniFieldSpecified = value
                Me.RaisePropertyChanged("DatumOmezeniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=8)>  _
        Public Property DatumVyjadreniZP() As Date
            Get
                Return Me.datumVyjadreniZPField
            End Get
            Set
                Me.datumVyjadreniZPField = value
                Me.RaisePropertyChanged("DatumVyjadreniZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVyjadreniZPSpecified() As Boolean
            Get
                Return Me.datumVyjadreniZPFieldSpecified
            End Get
            Set
                Me.datumVyjadreniZPFieldSpecified = value
                Me.RaisePropertyChanged("DatumVyjadreniZPSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property PoznamkaZPProPredepisujiciho() As String
            Get
                Return Me.poznamkaZPProPredepisujicihoField
            End Get
            Set
                Me.poznamkaZPProPredepisujicihoField = value
                Me.RaisePropertyChanged("PoznamkaZPProPredepisujiciho")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=10)>  _
        Public Property Jmeno() As jmeno_osoby_type
            Get
                ' Jmeno is written in the common namespace rather than the class's cuep namespace,
                ' so readers must match it under that namespace.
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property ZP() As String
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
                Me.RaisePropertyChanged("ZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property PozadovanaUhrada() As Decimal
            Get
                Return Me.pozadovanaUhradaField
            End Get
            Set
                ' A decimal amount that is written only when PozadovanaUhradaSpecified is True.
                ' Its default of 0 is therefore never sent by accident.
                Me.pozadovanaUhradaField = value
                Me.RaisePropertyChanged("PozadovanaUhrada")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PozadovanaUhradaSpecified() As Boolean
            Get
                Return Me.pozadovanaUhradaFieldSpecified
            End Get
            Set
                Me.pozadovanaUhradaFieldSpecified = value
                Me.RaisePropertyChanged("PozadovanaUhradaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ZamenaZdravotniPojistovna", Order:=13)>  _
        Public Property ZamenaZdravotniPojistovna() As zamena_zp_ulozeni_type()
            Get
                ' The getter returns the stored array itself. Changing one element of that array
                ' changes this object without raising PropertyChanged; only assigning a whole new
                ' array notifies.
                Return Me.zamenaZdravotniPojistovnaField
            End Get
            Set
                Me.zamenaZdravotniPojistovnaField = value
                Me.RaisePropertyChanged("ZamenaZdravotniPojistovna")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=14)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                ' Like Jmeno, this element belongs to the common namespace.
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property UpresneniNotifikace() As upresneni_notifikace_schvalovani_poukazu
            Get
                Return Me.upresneniNotifikaceField
            End Get
            Set
                ' An enum value that is omitted unless UpresneniNotifikaceSpecified is True,
                ' unlike StavSchvaleni, which is always written.
                Me.upresneniNotifikaceField = value
                Me.RaisePropertyChanged("UpresneniNotifikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UpresneniNotifikaceSpecified() As Boolean
            Get
                Return Me.upresneniNotifikaceFieldSpecified
            End Get
            Set
                Me.upresneniNotifikaceFieldSpecified = value
                Me.RaisePropertyChanged("UpresneniNotifikaceSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property NotifikovatVydejnu() As Boolean
            Get
                Return Me.notifikovatVydejnuField
            End Get
            Set
                ' Writing False here does not by itself send a false element;
                ' NotifikovatVydejnuSpecified must also be True.
                Me.notifikovatVydejnuField = value
                Me.RaisePropertyChanged("NotifikovatVydejnu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NotifikovatVydejnuSpecified() As Boolean
            Get
                Return Me.notifikovatVydejnuFieldSpecified
            End Get
            Set
                Me.notifikovatVydejnuFieldSpecified = value
                Me.RaisePropertyChanged("NotifikovatVydejnuSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property VydejnaEmail() As String
            Get
                Return Me.vydejnaEmailField
            End Get
            Set
                Me.vydejnaEmailField = value
                Me.RaisePropertyChanged("VydejnaEmail")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property ZdravotniPojistovnaKontaktEmail() As String
            Get
                Return Me.zdravotniPojistovnaKontaktEmailField
            End Get
            Set
                Me.zdravotniPojistovnaKontaktEmailField = value
                Me.RaisePropertyChanged("ZdravotniPojistovnaKontaktEmail")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property VlastnikZP() As Boolean
            Get
                Return Me.vlastnikZPField
            End Get
            Set
                ' Serialized at Order 19 only when VlastnikZPSpecified is set; otherwise the
                ' receiver sees no element at all.
                Me.vlastnikZPField = value
                Me.RaisePropertyChanged("VlastnikZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VlastnikZPSpecified() As Boolean
            Get
                Return Me.vlastnikZPFieldSpecified
            End Get
            Set
                Me.vlastnikZPFieldSpecified = value
                Me.RaisePropertyChanged("VlastnikZPSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property BlokovatProVydejnu() As Boolean
            Get
                Return Me.blokovatProVydejnuField
            End Get
            Set
                ' Same three-state pattern as the other optional Booleans, controlled by
                ' BlokovatProVydejnuSpecified.
                Me.blokovatProVydejnuField = value
                Me.RaisePropertyChanged("BlokovatProVydejnu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BlokovatProVydejnuSpecified() As Boolean
            Get
                Return Me.blokovatProVydejnuFieldSpecified
            End Get
            Set
                Me.blokovatProVydejnuFieldSpecified = value
                Me.RaisePropertyChanged("BlokovatProVydejnuSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property VydejnaICO() As String
            Get
                Return Me.vydejnaICOField
            End Get
            Set
                ' VydejnaICO is the last element (Order 21), written after BlokovatProVydejnu.
                Me.vydejnaICOField = value
                Me.RaisePropertyChanged("VydejnaICO")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements ties this event to INotifyPropertyChanged. Visual Basic lets only the
        ''' declaring class raise an event, so setters go through RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. That is why setters also work while
        ''' the serializer fills a fresh object that has no listeners, since it assigns each element
        ''' it reads through these setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zamena_zp_ulozeni_type
        Inherits zamena_zp_nacteni_type
        
        ''' <summary>
        ''' Adds ID_ZP to the base elements Kod, Nazev, Mnozstvi and MJ. The serializer writes
        ''' inherited members first, so this Order 0 places ID_ZP after the base's four elements
        ''' rather than clashing with the base's own Order 0.
        ''' </summary>
        Private iD_ZPField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_ZP() As String
            Get
                Return Me.iD_ZPField
            End Get
            Set
                Me.iD_ZPField = value
                ' The event is declared in the base class, so this derived setter can only notify
                ' through the inherited protected RaisePropertyChanged.
                Me.RaisePropertyChanged("ID_ZP")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zamena_zp_reklamace_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zamena_zp_ulozeni_type))>  _
    Public Class zamena_zp_nacteni_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The XmlInclude entries on this base tell the serializer about both derived types. A
        ''' member declared as this base type can then hold a derived instance, which is written
        ''' with xsi:type and read back as that type.
        ''' </summary>
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' Mnozstvi has no Specified flag, so it is always written, as 0 when never assigned.
        ''' </summary>
        Private mnozstviField As Decimal
        
        Private mjField As String
        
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
                Return Me.mnozstviField
            End Get
            Set
                ' The value is stored before notifying; as in the other setters, handlers see the
                ' new quantity.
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
        
        ''' <summary>
        ''' Subclasses reuse this single event, so a handler attached to any zamena instance
        ''' receives changes to both base and derived properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Protected access lets the two derived zamena classes raise this class's event;
            ' callers outside the hierarchy cannot.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zamena_zp_reklamace_type
        Inherits zamena_zp_nacteni_type
        
        ''' <summary>
        ''' Adds its own EvidencniCisloZP, written after the four inherited elements. It is
        ''' independent of the field with the same name in the document class.
        ''' </summary>
        Private evidencniCisloZPField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property EvidencniCisloZP() As String
            Get
                Return Me.evidencniCisloZPField
            End Get
            Set
                Me.evidencniCisloZPField = value
                ' Notifies through the base class's raiser, as the other derived type does.
                Me.RaisePropertyChanged("EvidencniCisloZP")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class provedeni_schvaleni_predpisu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Pairs one document (Order 0) with a zprava_dotaz_type header (Order 1). The header is
        ''' written in the common namespace, while the document stays in cuep.
        ''' </summary>
        Private dokladField As provedeni_schvaleni_predpisu_doklad_type
        
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As provedeni_schvaleni_predpisu_doklad_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' Replacing the whole document raises only this class's Doklad notification.
                ' Handlers attached here do not see later changes made inside the document itself.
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
                ' The header is written as a Zprava element in the common namespace.
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_seznam_predpisu_epo_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Serialized as one Doklad wrapper element that holds one ID_Dokladu child per string; for
        ''' example, an array of two strings yields two ID_Dokladu children. A Nothing array omits
        ''' the wrapper, and with IsNullable False a Nothing entry produces no child.
        ''' </summary>
        Private dokladField() As String
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=0),  _
         System.Xml.Serialization.XmlArrayItemAttribute("ID_Dokladu", IsNullable:=false)>  _
        Public Property Doklad() As String()
            Get
                ' Returns the stored array itself, so editing its entries bypasses
                ' PropertyChanged.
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
                ' The response header is written after the Doklad list, in the common namespace.
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_ke_schvaleni_epo_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Both dates are optional and independent: setting only DatumOdSpecified sends DatumOd
        ''' alone, and setting neither flag sends no date elements, only Pristupujici.
        ''' </summary>
        Private datumOdField As Date
        
        Private datumOdFieldSpecified As Boolean
        
        Private datumDoField As Date
        
        Private datumDoFieldSpecified As Boolean
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set
                ' Only the day part is serialized; the element appears only when DatumOdSpecified
                ' is True.
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumOdSpecified() As Boolean
            Get
                Return Me.datumOdFieldSpecified
            End Get
            Set
                Me.datumOdFieldSpecified = value
                Me.RaisePropertyChanged("DatumOdSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                ' The same flag rule applies: without DatumDoSpecified this value stays out of the
                ' XML.
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumDoSpecified() As Boolean
            Get
                Return Me.datumDoFieldSpecified
            End Get
            Set
                Me.datumDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumDoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=2)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                ' Pristupujici is written last (Order 2) and in the common namespace; when it is
                ' Nothing the element is omitted.
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' As in the other classes, each setter calls this after storing its field, and the
            ' event is a no-op when nothing is subscribed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
