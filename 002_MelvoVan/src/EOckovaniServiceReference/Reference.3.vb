' Serializable data classes that XmlSerializer maps to and from XML elements: a patient record
' that nests an identity object, a record of the person who performs or saves an entry, a query
' made of requester, patient and filter parts, and a response that holds a document, a list of
' errors and a message part. Each class keeps private backing fields behind public properties, and
' every setter stores the value and then raises PropertyChanged with the property's name. The
' Order values on each class fix the sequence of its child elements, and optional value-type
' elements are written only when their companion ...Specified flag is True. Option Strict forbids
' implicit narrowing conversions and late binding here, and Option Explicit requires every
' variable to be declared.
Option Strict On
Option Explicit On


Namespace EOckovaniServiceReference
    
    ''' <summary>
    ''' XmlSerializer writes this class's child elements in the Order sequence 0 to 7, so Totoznost
    ''' comes first and Veznice last whenever they are present. Once any member carries an Order,
    ''' XmlSerializer requires every serialized member to carry one, so a new property must get an
    ''' Order value as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class nacteni_pacient_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds a nested identity object; when it is Nothing, no Totoznost element is written. Its
        ''' element is qualified with a different XML namespace from the one this class declares, so
        ''' a receiver must match both namespaces.
        ''' </summary>
        Private totoznostField As totoznost_type
        
        ''' <summary>
        ''' Like the other String fields here, a Nothing value makes XmlSerializer omit the element,
        ''' while an empty string still writes an empty element.
        ''' </summary>
        Private ockovaciPrukazField As String
        
        Private cpField As String
        
        Private zpField As String
        
        Private telefonField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Pohlavi is an enum value type and can't be Nothing, so its default value would always be
        ''' present without the Specified flag below to control whether the element is written.
        ''' </summary>
        Private pohlaviField As pohlavi
        
        ''' <summary>
        ''' XmlSerializer writes Pohlavi only when this flag is True, and when reading it sets the
        ''' flag to True if the element was present, so False after a read means the element was
        ''' absent.
        ''' </summary>
        Private pohlaviFieldSpecified As Boolean
        
        Private vezniceField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Totoznost() As totoznost_type
            Get
                ' Returns the stored reference itself, so a caller that changes the nested
                ' identity object's members raises that object's PropertyChanged, not this
                ' class's.
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
                Me.RaisePropertyChanged("Totoznost")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property OckovaciPrukaz() As String
            Get
                Return Me.ockovaciPrukazField
            End Get
            Set
                Me.ockovaciPrukazField = value
                Me.RaisePropertyChanged("OckovaciPrukaz")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
                Me.RaisePropertyChanged("CP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        Public Property Pohlavi() As pohlavi
            Get
                Return Me.pohlaviField
            End Get
            Set
                ' Assigning Pohlavi leaves PohlaviSpecified unchanged; a caller who sets a value
                ' but leaves the flag False sends no Pohlavi element at all.
                Me.pohlaviField = value
                Me.RaisePropertyChanged("Pohlavi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PohlaviSpecified() As Boolean
            Get
                Return Me.pohlaviFieldSpecified
            End Get
            Set
                ' XmlIgnore keeps this flag out of the XML; it only steers whether Pohlavi is
                ' written and reports whether Pohlavi was read.
                Me.pohlaviFieldSpecified = value
                Me.RaisePropertyChanged("PohlaviSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Veznice() As String
            Get
                Return Me.vezniceField
            End Get
            Set
                Me.vezniceField = value
                Me.RaisePropertyChanged("Veznice")
            End Set
        End Property
        
        ''' <summary>
        ''' In Visual Basic, RaiseEvent does nothing when no handler is attached, so setters are
        ''' harmless on objects nobody is listening to.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter calls this with a literal property name, even when the new value equals the
        ''' old one, so renaming a property also requires changing its string, or listeners watching
        ''' the new name will miss updates.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class totoznost_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' XmlSerializer writes this identity object's elements in the order Jmeno, DatumNarozeni,
        ''' Adresa, DruhDokladu, CisloDokladu, ROB, as fixed by Order 0 to 5.
        ''' </summary>
        Private jmenoField As jmeno_osoby_type
        
        ''' <summary>
        ''' Date defaults to 0001-01-01 when it is never set; the Specified flag below keeps that
        ''' default out of the XML.
        ''' </summary>
        Private datumNarozeniField As Date
        
        ''' <summary>
        ''' When True, DatumNarozeni is written; when False, it is omitted. After a read, this flag
        ''' is True only if the element was present.
        ''' </summary>
        Private datumNarozeniFieldSpecified As Boolean
        
        Private adresaField As adresa_type
        
        Private druhDokladuField As String
        
        Private cisloDokladuField As String
        
        ''' <summary>
        ''' ROB is another enum value type, so it relies on ROBSpecified to decide whether its
        ''' element is written, just as Pohlavi does.
        ''' </summary>
        Private rOBField As rob_ztotozneni
        
        Private rOBFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jmeno() As jmeno_osoby_type
            Get
                Return Me.jmenoField
            End Get
            Set
                ' Replacing the whole name object raises Jmeno here; edits inside the existing
                ' name object raise events only on that object.
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumNarozeni() As Date
            Get
                ' DataType "date" makes XmlSerializer write only the calendar part in yyyy-MM-dd
                ' form. For example, a value of 1980-05-01 14:30 is written as 1980-05-01, and its
                ' time is lost on a round trip.
                Return Me.datumNarozeniField
            End Get
            Set
                ' Setting a birth date doesn't set DatumNarozeniSpecified, so both must be
                ' assigned for the date to appear in the XML.
                Me.datumNarozeniField = value
                Me.RaisePropertyChanged("DatumNarozeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumNarozeniSpecified() As Boolean
            Get
                Return Me.datumNarozeniFieldSpecified
            End Get
            Set
                Me.datumNarozeniFieldSpecified = value
                Me.RaisePropertyChanged("DatumNarozeniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DruhDokladu() As String
            Get
                Return Me.druhDokladuField
            End Get
            Set
                Me.druhDokladuField = value
                Me.RaisePropertyChanged("DruhDokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CisloDokladu() As String
            Get
                Return Me.cisloDokladuField
            End Get
            Set
                Me.cisloDokladuField = value
                Me.RaisePropertyChanged("CisloDokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property ROB() As rob_ztotozneni
            Get
                Return Me.rOBField
            End Get
            Set
                ' As with Pohlavi, assigning ROB alone doesn't make it serialize; ROBSpecified
                ' must also be True.
                Me.rOBField = value
                Me.RaisePropertyChanged("ROB")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ROBSpecified() As Boolean
            Get
                Return Me.rOBFieldSpecified
            End Get
            Set
                Me.rOBFieldSpecified = value
                Me.RaisePropertyChanged("ROBSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class ulozeni_ockujici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every member of this class is a String, so no ...Specified flags are needed: a member
        ''' left as Nothing is simply omitted, and the other elements keep the Order sequence 0 to
        ''' 7.
        ''' </summary>
        Private uzivatelField As String
        
        Private oddeleniField As String
        
        ''' <summary>
        ''' ICZ, ICP and PZS are serialized as plain strings; no length or format check happens in
        ''' this class, so any value the setter receives is written unchanged.
        ''' </summary>
        Private iCZField As String
        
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
                ' Each setter here stores the value and then raises the change event, so a
                ' listener reading the property inside its handler already sees the new value.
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
                Me.RaisePropertyChanged("Odbornost")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The response carries up to three parts in the order Doklad, Chyba, ZpravaOdpoved, and
        ''' any part left as Nothing is omitted on write.
        ''' </summary>
        Private dokladField As vypis_provedeneho_ockovani_doklad_odpoved_type
        
        ''' <summary>
        ''' Because the array property uses XmlElement rather than XmlArray, each item is written as
        ''' a sibling Chyba element with no wrapper element, and a Nothing or empty array writes no
        ''' Chyba elements.
        ''' </summary>
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As vypis_provedeneho_ockovani_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", Namespace:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                ' Returns the array itself, so changing an item in place changes this object's
                ' data without raising PropertyChanged.
                Return Me.chybaField
            End Get
            Set
                ' Only replacing the whole array raises Chyba. To notify listeners after adding an
                ' error, assign a new array that holds the old items plus the new one.
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sukl.cz/erp/common", Order:=2)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                ' The message part is read from and written to a different XML namespace from the
                ' one this class declares, the same namespace that Chyba uses.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class chyba_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' An error entry of four strings, written in the order Kod, Skupina, Popis, Doporuceni;
        ''' any string left as Nothing is left out, so a reader can't assume all four are present.
        ''' </summary>
        Private kodField As String
        
        Private skupinaField As String
        
        Private popisField As String
        
        Private doporuceniField As String
        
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
        Public Property Skupina() As String
            Get
                Return Me.skupinaField
            End Get
            Set
                Me.skupinaField = value
                Me.RaisePropertyChanged("Skupina")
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Doporuceni() As String
            Get
                Return Me.doporuceniField
            End Get
            Set
                Me.doporuceniField = value
                Me.RaisePropertyChanged("Doporuceni")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_doklad_filtr_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each date bound has its own Specified flag, so a filter can carry only a lower bound,
        ''' only an upper bound, both bounds or neither.
        ''' </summary>
        Private datumOdField As Date
        
        ''' <summary>
        ''' When False, DatumOd isn't written even if a date was assigned. For example, DatumOd set
        ''' to 2021-03-01 with this flag False sends a filter that has no lower bound.
        ''' </summary>
        Private datumOdFieldSpecified As Boolean
        
        Private datumDoField As Date
        
        Private datumDoFieldSpecified As Boolean
        
        Private nemocKodField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumOd() As Date
            Get
                ' Like the birth date, both filter dates use DataType "date", so only their
                ' yyyy-MM-dd part is written and any time of day is dropped.
                Return Me.datumOdField
            End Get
            Set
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NemocKod() As String
            Get
                ' NemocKod is a String, so Nothing omits it without a flag; it is written after
                ' both dates because of its Order of 2.
                Return Me.nemocKodField
            End Get
            Set
                Me.nemocKodField = value
                Me.RaisePropertyChanged("NemocKod")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A query is built from three nested objects in the order Pristupujici, Pacient, Filtr.
        ''' The Pristupujici element is qualified with a different namespace from the one this class
        ''' declares, while Pacient and Filtr use the class's own namespace.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        Private pacientField As lz_ztotozneni_pacient_type
        
        Private filtrField As vypis_provedeneho_ockovani_doklad_filtr_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sukl.cz/erp/common", Order:=0)>  _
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
        Public Property Pacient() As lz_ztotozneni_pacient_type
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
        Public Property Filtr() As vypis_provedeneho_ockovani_doklad_filtr_type
            Get
                Return Me.filtrField
            End Get
            Set
                ' Replacing the filter raises Filtr here, but changing dates or flags on the
                ' existing filter raises events only on the filter object.
                Me.filtrField = value
                Me.RaisePropertyChanged("Filtr")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This helper matches the one in every other class in the file; each class carries its own
        ''' copy, so a change to how notifications are raised has to be made in each of them.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
