' Holds XML-serializable data classes whose public properties map, in a fixed element order, onto
' elements of one XML namespace. OverDuplicityDotaz carries one OverDuplicityDoklad plus a
' zprava_dotaz_type. OverDuplicityOdpoved carries an array of OverDuplicityOdpovedDokladDuplicita
' records plus a zprava_odpoved_type, and each record nests dpl_nacteni_predepisujici_type and
' other types. Every setter stores the value in its backing field and then raises PropertyChanged,
' so an XmlSerializer filling an object and a binding client observing it go through the same
' path. The classes share no state beyond the object references placed in their properties.
Option Strict On
Option Explicit On

Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace CUERLekovyZaznam
   
    ''' <summary>
    ''' Address record with eight string elements written in the order set by the Order values 0
    ''' through 7, so reordering the properties does not change the XML. The setters accept any
    ''' string: a null value leaves its element out of the output, while an empty string is still
    ''' written as an empty element. The code does not check the format of any part, including PSC.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201912")>  _
    Public Class adresa_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each backing field is read and written only through its property, so every change raises
        ''' PropertyChanged; assigning a field directly inside the class would change the value
        ''' silently.
        ''' </summary>
        Private nazevUliceField As String
        
        Private cisloPopisneField As String
        
        Private cisloEvidencniField As String
        
        Private cisloOrientacniField As String
        
        Private nazevObceField As String
        
        Private nazevCastiObceField As String
        
        Private nazevOkresuField As String
        
        Private pSCField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property NazevUlice() As String
            Get
                Return Me.nazevUliceField
            End Get
            Set
                Me.nazevUliceField = value
                ' The event is raised after the field is assigned, so a handler that reads
                ' NazevUlice back sees the new value rather than the old one.
                Me.RaisePropertyChanged("NazevUlice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloPopisne() As String
            Get
                Return Me.cisloPopisneField
            End Get
            Set
                Me.cisloPopisneField = value
                Me.RaisePropertyChanged("CisloPopisne")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CisloEvidencni() As String
            Get
                Return Me.cisloEvidencniField
            End Get
            Set
                Me.cisloEvidencniField = value
                Me.RaisePropertyChanged("CisloEvidencni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NazevCastiObce() As String
            Get
                Return Me.nazevCastiObceField
            End Get
            Set
                Me.nazevCastiObceField = value
                Me.RaisePropertyChanged("NazevCastiObce")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NazevOkresu() As String
            Get
                Return Me.nazevOkresuField
            End Get
            Set
                Me.nazevOkresuField = value
                Me.RaisePropertyChanged("NazevOkresu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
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
        ''' Declared with Implements so that this event is the one INotifyPropertyChanged consumers
        ''' subscribe to; because the XmlSerializer sets properties before it returns the object,
        ''' events raised during deserialization reach no handler.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter in the class. It fires on each assignment, even when the new
        ''' value equals the old one. VB's RaiseEvent does nothing when no handler is attached, so
        ''' no null check is needed. It is Protected so that a derived class can raise notifications
        ''' for its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201912")>  _
    Public Class dpl_nacteni_predepisujici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds a nested jmeno_osoby_type written as a child element; when it is null the Lekar
        ''' element is left out entirely.
        ''' </summary>
        Private lekarField As jmeno_osoby_type
        
        ''' <summary>
        ''' Telefon, Email and KontaktniUdaje are free strings with no format check; each is written
        ''' at its Order position only when it is not null.
        ''' </summary>
        Private telefonField As String
        
        Private emailField As String
        
        Private kontaktniUdajeField As String
        
        ''' <summary>
        ''' Nested dpl_poskytovatel_type written last, at Order 4; the setter keeps the reference it
        ''' is given, so later changes inside that object raise no PropertyChanged here.
        ''' </summary>
        Private pZSField As dpl_poskytovatel_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Lekar() As jmeno_osoby_type
            Get
                Return Me.lekarField
            End Get
            Set
                Me.lekarField = value
                Me.RaisePropertyChanged("Lekar")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property KontaktniUdaje() As String
            Get
                Return Me.kontaktniUdajeField
            End Get
            Set
                Me.kontaktniUdajeField = value
                Me.RaisePropertyChanged("KontaktniUdaje")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PZS() As dpl_poskytovatel_type
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
                Me.RaisePropertyChanged("PZS")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201912")>  _
    Public Class OverDuplicityOdpovedDokladDuplicita
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type and cannot be null, so an unset field holds Date.MinValue; the
        ''' companion Specified flag is what decides whether the element appears at all.
        ''' </summary>
        Private datumVystaveniField As Date
        
        ''' <summary>
        ''' False by default, so a new object writes no DatumVystaveni element until a caller sets
        ''' this flag to True.
        ''' </summary>
        Private datumVystaveniFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same value-plus-flag pattern as DatumVystaveni; an unset field reads as
        ''' Date.MinValue.
        ''' </summary>
        Private datumVydejeField As Date
        
        ''' <summary>
        ''' Must be True for DatumVydeje to be written; when reading, it tells an absent element
        ''' apart from a real date equal to Date.MinValue.
        ''' </summary>
        Private datumVydejeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Predepisujici, Vydavajici and PLP are nested objects written at Orders 2 to 4; a null
        ''' reference omits the element, and no Specified flag is needed because null already means
        ''' absent.
        ''' </summary>
        Private predepisujiciField As dpl_nacteni_predepisujici_type
        
        Private vydavajiciField As dpl_nacteni_vydavajici_type
        
        Private pLPField As nacteni_zkraceny_lp_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set
                ' The XmlElement DataType of "date" makes the serializer write only the calendar
                ' date, so any time of day stored here is dropped in the XML.
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVystaveniSpecified() As Boolean
            Get
                ' XmlSerializer reads this flag when writing: if it is False, DatumVystaveni is
                ' omitted. When reading, the serializer sets it to True only if the element was
                ' present.
                Return Me.datumVystaveniFieldSpecified
            End Get
            Set
                ' Setting DatumVystaveni does not touch this flag. For example, assigning a date
                ' but leaving the flag False produces XML with no DatumVystaveni element, so
                ' callers must set both.
                Me.datumVystaveniFieldSpecified = value
                Me.RaisePropertyChanged("DatumVystaveniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumVydeje() As Date
            Get
                Return Me.datumVydejeField
            End Get
            Set
                ' As with DatumVystaveni, only the date part is serialized and
                ' DatumVydejeSpecified is left unchanged by this assignment.
                Me.datumVydejeField = value
                Me.RaisePropertyChanged("DatumVydeje")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVydejeSpecified() As Boolean
            Get
                ' XmlIgnore on this property keeps the flag itself out of the XML; the serializer
                ' uses it only to decide whether DatumVydeje is written.
                Return Me.datumVydejeFieldSpecified
            End Get
            Set
                Me.datumVydejeFieldSpecified = value
                Me.RaisePropertyChanged("DatumVydejeSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Predepisujici() As dpl_nacteni_predepisujici_type
            Get
                Return Me.predepisujiciField
            End Get
            Set
                Me.predepisujiciField = value
                Me.RaisePropertyChanged("Predepisujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Vydavajici() As dpl_nacteni_vydavajici_type
            Get
                Return Me.vydavajiciField
            End Get
            Set
                Me.vydavajiciField = value
                Me.RaisePropertyChanged("Vydavajici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PLP() As nacteni_zkraceny_lp_type
            Get
                Return Me.pLPField
            End Get
            Set
                Me.pLPField = value
                Me.RaisePropertyChanged("PLP")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201912")>  _
    Public Class OverDuplicityOdpoved
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Array of records serialized by XmlArray as a Doklad wrapper element holding one
        ''' Duplicita child per item. A null array omits the wrapper, while a zero-length array
        ''' still writes an empty wrapper. Because IsNullable is false, a null slot is written
        ''' without an xsi:nil marker.
        ''' </summary>
        Private dokladField() As OverDuplicityOdpovedDokladDuplicita
        
        ''' <summary>
        ''' Reply message object placed after the record list at Order 1; the two message types
        ''' differ between the query class and this reply class.
        ''' </summary>
        Private zpravaField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=0),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Duplicita", IsNullable:=false)>  _
        Public Property Doklad() As OverDuplicityOdpovedDokladDuplicita()
            Get
                Return Me.dokladField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged. Writing to an element, as
                ' in Doklad(0) = x, goes through the getter and changes the array in place with no
                ' notification.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zprava() As zprava_odpoved_type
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
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201912")>  _
    Public Class OverDuplicityDoklad
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Nested totoznost_type written first; leaving it null omits the Pacient element.
        ''' </summary>
        Private pacientField As totoznost_type
        
        ''' <summary>
        ''' Nested identifikace_pristupujiciho_type written at Order 1 and omitted when null.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Free string written at Order 2; the code does not check its length or content.
        ''' </summary>
        Private hVLPKodField As String
        
        ''' <summary>
        ''' Integer has no null state and no Specified companion, so PocetZnakuATC is always
        ''' written. A caller that never sets it sends 0, for example as an empty element list in,
        ''' PocetZnakuATC 0 out.
        ''' </summary>
        Private pocetZnakuATCField As Integer
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As totoznost_type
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property HVLPKod() As String
            Get
                Return Me.hVLPKodField
            End Get
            Set
                Me.hVLPKodField = value
                Me.RaisePropertyChanged("HVLPKod")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PocetZnakuATC() As Integer
            Get
                Return Me.pocetZnakuATCField
            End Get
            Set
                ' Any Integer is stored as given, including zero or negative values; the code sets
                ' no range.
                Me.pocetZnakuATCField = value
                Me.RaisePropertyChanged("PocetZnakuATC")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201912")>  _
    Public Class OverDuplicityDotaz
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Single OverDuplicityDoklad written as a Doklad element; unlike
        ''' OverDuplicityOdpoved.Doklad, this is one object and not a wrapped array, so the same
        ''' element name holds different content in the two classes.
        ''' </summary>
        Private dokladField As OverDuplicityDoklad
        
        ''' <summary>
        ''' Message object of zprava_dotaz_type written after Doklad at Order 1; when it is null the
        ''' element is omitted.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As OverDuplicityDoklad
            Get
                Return Me.dokladField
            End Get
            Set
                ' The setter stores the reference as given, so edits made later through that
                ' OverDuplicityDoklad do not raise a notification on this object.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201912")>  _
    Public Class lz_nacteni_duplicita_idlp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Pair of string identifiers written in the order ID_LP_Vydej then ID_LP_Predpis; none of
        ''' the other classes here holds a property of this type.
        ''' </summary>
        Private iD_LP_VydejField As String
        
        ''' <summary>
        ''' Stored as given with no check that it differs from ID_LP_Vydej; two equal values
        ''' serialize as two identical elements.
        ''' </summary>
        Private iD_LP_PredpisField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_LP_Vydej() As String
            Get
                Return Me.iD_LP_VydejField
            End Get
            Set
                Me.iD_LP_VydejField = value
                ' The notification uses the literal property name, so renaming the property
                ' without changing this string would send handlers a name that no longer exists.
                Me.RaisePropertyChanged("ID_LP_Vydej")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_LP_Predpis() As String
            Get
                Return Me.iD_LP_PredpisField
            End Get
            Set
                Me.iD_LP_PredpisField = value
                Me.RaisePropertyChanged("ID_LP_Predpis")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event and raise method rather than sharing a base class, so
        ''' a change to the notification behaviour has to be repeated in every class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the event for any name passed in without checking that a property with that name
        ''' exists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
