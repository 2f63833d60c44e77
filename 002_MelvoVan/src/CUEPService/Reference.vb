' Holds data classes that XmlSerializer turns into XML elements and back. They form a message
' hierarchy rooted at zprava_type with zprava_odpoved_type and zprava_dotaz_type, and an identity
' chain from totoznost_simple_type to totoznost_type that embeds jmeno_osoby_type and adresa_type,
' plus zkraceny_pacient_type and overeni_mnozstvi_zp_type. Every property stores into a private
' backing field and then raises PropertyChanged with its own name, so listeners see each
' assignment. Element sequence comes from the Order arguments, and ROB and DatumNarozeni are
' written only when their paired Specified flag is True.
Namespace CUEPService

    ''' <summary>
    ''' Message subtype whose Aplikace, ID_Podani and Prijato elements follow the inherited
    ''' ID_Zpravy, Verze and Odeslano, because XmlSerializer writes base-class members first; that
    ''' is why Order restarts at 0 here without clashing with the base class's 0 to 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class zprava_odpoved_type
        Inherits zprava_type

        Private aplikaceField As String

        Private iD_PodaniField As String

        ''' <summary>
        ''' Date is a value type with no Specified companion, so Prijato is written even when never
        ''' assigned, carrying DateTime.MinValue.
        ''' </summary>
        Private prijatoField As Date

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Aplikace() As String
            Get
                Return Me.aplikaceField
            End Get
            Set
                Me.aplikaceField = value
                ' Raised after the field is stored, so a handler reading Aplikace sees the new
                ' value; there is no equality check, so assigning the same value again still fires
                ' the event.
                Me.RaisePropertyChanged("Aplikace")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property ID_Podani() As String
            Get
                Return Me.iD_PodaniField
            End Get
            Set
                Me.iD_PodaniField = value
                Me.RaisePropertyChanged("ID_Podani")
            End Set
        End Property

        ''' <summary>
        ''' No DataType is given, so the full date and time are written as xs:dateTime, unlike
        ''' DatumNarozeni, which keeps only the date part.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Prijato() As Date
            Get
                Return Me.prijatoField
            End Get
            Set
                Me.prijatoField = value
                Me.RaisePropertyChanged("Prijato")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlInclude lists both subclasses so a member typed as zprava_type can hold either one; the
    ''' serializer then writes an xsi:type attribute naming the actual class and reads it back to
    ''' pick which class to create.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zprava_odpoved_type)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zprava_dotaz_type)), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class zprava_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' String fields start as Nothing, and XmlSerializer leaves out the element for a Nothing
        ''' value, so an unset ID_Zpravy produces no element rather than an empty one.
        ''' </summary>
        Private iD_ZpravyField As String

        Private verzeField As String

        Private odeslanoField As Date

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property ID_Zpravy() As String
            Get
                Return Me.iD_ZpravyField
            End Get
            Set
                Me.iD_ZpravyField = value
                Me.RaisePropertyChanged("ID_Zpravy")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Verze() As String
            Get
                Return Me.verzeField
            End Get
            Set
                Me.verzeField = value
                Me.RaisePropertyChanged("Verze")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Odeslano() As Date
            Get
                Return Me.odeslanoField
            End Get
            Set
                Me.odeslanoField = value
                Me.RaisePropertyChanged("Odeslano")
            End Set
        End Property

        ''' <summary>
        ''' One event serves this class and both subclasses; VB does not let a derived class
        ''' RaiseEvent a base-class event directly, which is why subclass setters go through
        ''' RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected entry point called by every setter in this hierarchy after its field is
        ''' updated; RaiseEvent with no subscribed handlers does nothing, so setting properties
        ''' before anyone listens raises no error.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on each set, carrying the property name as a
            ' literal string; renaming a property without changing this literal would leave
            ' bindings listening for the old name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Message subtype adding only SW_Klienta, which the serializer writes after the three
    ''' inherited zprava_type elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class zprava_dotaz_type
        Inherits zprava_type

        Private sW_KlientaField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property SW_Klienta() As String
            Get
                Return Me.sW_KlientaField
            End Get
            Set
                Me.sW_KlientaField = value
                Me.RaisePropertyChanged("SW_Klienta")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Stands alone rather than deriving from zprava_type, and its XmlType names a different XML
    ''' namespace from every other class in this namespace, so its elements are qualified
    ''' differently when serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")> _
    Public Class overeni_mnozstvi_zp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private kodField As String

        Private nazevField As String

        ''' <summary>
        ''' Decimal defaults to 0 and has no Specified flag, so an unset Mnozstvi is still written
        ''' out as 0 rather than omitted.
        ''' </summary>
        Private mnozstviField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Pairs a totoznost_type with the CP string; because Totoznost is declared as totoznost_type,
    ''' assigning the subclass named in that class's XmlInclude makes the serializer add xsi:type to
    ''' the Totoznost element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class zkraceny_pacient_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Nothing here omits the Totoznost element entirely; when set, the nested object's own
        ''' elements appear inside it in their Order sequence.
        ''' </summary>
        Private totoznostField As totoznost_type

        Private cpField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Totoznost() As totoznost_type
            Get
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
                Me.RaisePropertyChanged("Totoznost")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
                Me.RaisePropertyChanged("CP")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Extends totoznost_simple_type, so DruhDokladu, CisloDokladu and ROB are written after the
    ''' inherited Jmeno, DatumNarozeni and Adresa elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(totoznost_kod_type)), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class totoznost_type
        Inherits totoznost_simple_type

        Private druhDokladuField As String

        Private cisloDokladuField As String

        Private rOBField As rob_ztotozneni

        ''' <summary>
        ''' Linked to ROB by the XmlSerializer convention of member name plus Specified: when False
        ''' the ROB element is skipped on write, and reading XML that contains ROB sets this flag to
        ''' True.
        ''' </summary>
        Private rOBFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property DruhDokladu() As String
            Get
                Return Me.druhDokladuField
            End Get
            Set
                Me.druhDokladuField = value
                Me.RaisePropertyChanged("DruhDokladu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property CisloDokladu() As String
            Get
                Return Me.cisloDokladuField
            End Get
            Set
                Me.cisloDokladuField = value
                Me.RaisePropertyChanged("CisloDokladu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property ROB() As rob_ztotozneni
            Get
                Return Me.rOBField
            End Get
            Set
                ' Assigning ROB does not touch ROBSpecified, so callers must set both; setting ROB
                ' alone still leaves it out of the output.
                Me.rOBField = value
                Me.RaisePropertyChanged("ROB")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself from becoming an element, while the serializer still
        ''' looks it up by name to decide about ROB.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ROBSpecified() As Boolean
            Get
                Return Me.rOBFieldSpecified
            End Get
            Set
                Me.rOBFieldSpecified = value
                Me.RaisePropertyChanged("ROBSpecified")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base of the identity classes; XmlInclude names both totoznost_type and totoznost_kod_type so
    ''' a member typed as this class can carry either derived form through serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(totoznost_type)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(totoznost_kod_type)), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class totoznost_simple_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Replacing Jmeno raises PropertyChanged for Jmeno here, but changing Prijmeni or Jmena on
        ''' the held object raises only that object's own event, not this one.
        ''' </summary>
        Private jmenoField As jmeno_osoby_type

        Private datumNarozeniField As Date

        Private datumNarozeniFieldSpecified As Boolean

        Private adresaField As adresa_type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Jmeno() As jmeno_osoby_type
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property

        ''' <summary>
        ''' DataType date makes the serializer write only the year-month-day part, so any time of
        ''' day is dropped on write and comes back as midnight on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)> _
        Public Property DatumNarozeni() As Date
            Get
                Return Me.datumNarozeniField
            End Get
            Set
                ' As with ROB, storing a birth date leaves DatumNarozeniSpecified False, so the
                ' element is omitted until that flag is also set to True.
                Me.datumNarozeniField = value
                Me.RaisePropertyChanged("DatumNarozeni")
            End Set
        End Property

        ''' <summary>
        ''' Default False means a freshly created object writes no DatumNarozeni element even though
        ''' the Date field holds DateTime.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DatumNarozeniSpecified() As Boolean
            Get
                Return Me.datumNarozeniFieldSpecified
            End Get
            Set
                Me.datumNarozeniFieldSpecified = value
                Me.RaisePropertyChanged("DatumNarozeniSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Name holder nested under Jmeno; Order places Prijmeni before Jmena in the XML regardless of
    ''' the order in which they are assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class jmeno_osoby_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private prijmeniField As String

        Private jmenaField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Jmena() As String
            Get
                Return Me.jmenaField
            End Get
            Set
                Me.jmenaField = value
                Me.RaisePropertyChanged("Jmena")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Address holder nested under Adresa; all eight members are plain strings stored exactly as
    ''' given, with no parsing or checking of the house numbers or PSC, and any left as Nothing is
    ''' omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class adresa_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private nazevUliceField As String

        Private cisloPopisneField As String

        Private cisloEvidencniField As String

        Private cisloOrientacniField As String

        Private nazevObceField As String

        Private nazevCastiObceField As String

        Private nazevOkresuField As String

        Private pSCField As String

        ''' <summary>
        ''' Order values 0 to 7 fix the element sequence from NazevUlice through PSC; changing any
        ''' of them changes the order of elements in the serialized address.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property NazevUlice() As String
            Get
                Return Me.nazevUliceField
            End Get
            Set
                Me.nazevUliceField = value
                Me.RaisePropertyChanged("NazevUlice")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property CisloPopisne() As String
            Get
                Return Me.cisloPopisneField
            End Get
            Set
                Me.cisloPopisneField = value
                Me.RaisePropertyChanged("CisloPopisne")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property CisloEvidencni() As String
            Get
                Return Me.cisloEvidencniField
            End Get
            Set
                Me.cisloEvidencniField = value
                Me.RaisePropertyChanged("CisloEvidencni")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property

        ''' <summary>
        ''' NazevObce, NazevCastiObce and NazevOkresu are independent strings; setting one does not
        ''' fill or clear the others.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
        Public Property NazevCastiObce() As String
            Get
                Return Me.nazevCastiObceField
            End Get
            Set
                Me.nazevCastiObceField = value
                Me.RaisePropertyChanged("NazevCastiObce")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
        Public Property NazevOkresu() As String
            Get
                Return Me.nazevOkresuField
            End Get
            Set
                Me.nazevOkresuField = value
                Me.RaisePropertyChanged("NazevOkresu")
            End Set
        End Property

        ''' <summary>
        ''' Held as a String, so leading zeros or embedded spaces in the value pass through to the
        ''' XML unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
        Public Property PSC() As String
            Get
                Return Me.pSCField
            End Get
            Set
                Me.pSCField = value
                Me.RaisePropertyChanged("PSC")
            End Set
        End Property

        ''' <summary>
        ''' Subscribers get a notification for each of the eight setters, one event per assignment,
        ''' so filling a whole address fires eight times.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent runs handlers synchronously on the thread doing the set, so every handler
        ''' finishes before the setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
