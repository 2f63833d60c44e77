' Defines plain data classes that XmlSerializer maps to and from XML: two registration record
' shapes, an address object both of them embed, an abstract response base with three concrete
' response payloads, and a result-detail entry whose element name is picked at run time. Each
' class keeps its values in private fields behind properties whose setters store the value and
' then raise PropertyChanged with that property's name, so listeners see every assignment,
' including the ones the serializer makes while reading XML. The Order values fix the element
' sequence, paired Specified flags decide whether optional value-type members are written, and the
' abstract base lists its concrete subclasses so that xsi:type can tell them apart. No member
' validates or converts data, so callers must set the Specified flags and the choice name
' themselves before writing.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnSpravaIcpe
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class RegistraceIcpeType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each field below backs exactly one property. Reference-typed fields start as Nothing and
        ''' the two Date fields start as Date.MinValue until a setter or the serializer assigns
        ''' them.
        ''' </summary>
        Private icpeField As String
        
        Private icoPzsField As String
        
        Private iczPzsField As String
        
        Private nazevRegistraceField As String
        
        Private jmenoLekareField As String
        
        Private kodSSZField As String
        
        ''' <summary>
        ''' DatumRegistrace has no Specified partner and Date is a value type, so this element is
        ''' written on every serialization; an instance that was never filled in emits the
        ''' Date.MinValue default rather than leaving the element out.
        ''' </summary>
        Private datumRegistraceField As Date
        
        Private datumUkonceniRegistraceField As Date
        
        ''' <summary>
        ''' Gates the end-date element. If this stays False, a stored end date is silently left out
        ''' of the XML, and reading XML without that element leaves both this flag and the date at
        ''' their defaults.
        ''' </summary>
        Private datumUkonceniRegistraceFieldSpecified As Boolean
        
        Private adresaField As AdresaDpnType
        
        ''' <summary>
        ''' The three arrays map to wrapper elements. Nothing omits the wrapper entirely, while an
        ''' empty array still writes an empty wrapper element, so the two cases produce different
        ''' XML.
        ''' </summary>
        Private telefonniKontaktField() As String
        
        Private emailovyKontaktField() As String
        
        Private odbornostiField() As String
        
        ''' <summary>
        ''' Order values 0 to 11 fix the child element sequence. XmlSerializer rejects a type where
        ''' some serialized members carry Order and others don't, so any new member here needs its
        ''' own Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                ' Raised after the field is updated, so a handler that reads Icpe sees the new
                ' value. The setter does not compare old and new values, so assigning the same
                ' string again still raises the event.
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IcoPzs() As String
            Get
                Return Me.icoPzsField
            End Get
            Set
                Me.icoPzsField = value
                Me.RaisePropertyChanged("IcoPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property IczPzs() As String
            Get
                Return Me.iczPzsField
            End Get
            Set
                Me.iczPzsField = value
                Me.RaisePropertyChanged("IczPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevRegistrace() As String
            Get
                Return Me.nazevRegistraceField
            End Get
            Set
                Me.nazevRegistraceField = value
                Me.RaisePropertyChanged("NazevRegistrace")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JmenoLekare() As String
            Get
                Return Me.jmenoLekareField
            End Get
            Set
                Me.jmenoLekareField = value
                Me.RaisePropertyChanged("JmenoLekare")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property KodSSZ() As String
            Get
                Return Me.kodSSZField
            End Get
            Set
                Me.kodSSZField = value
                Me.RaisePropertyChanged("KodSSZ")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the calendar part of the value, so any time of day stored in
        ''' the field is dropped on output and comes back as midnight after a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumRegistrace() As Date
            Get
                Return Me.datumRegistraceField
            End Get
            Set
                Me.datumRegistraceField = value
                Me.RaisePropertyChanged("DatumRegistrace")
            End Set
        End Property
        
        ''' <summary>
        ''' This element uses the same date-only format as DatumRegistrace, but it is written only
        ''' when DatumUkonceniRegistraceSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=7)>  _
        Public Property DatumUkonceniRegistrace() As Date
            Get
                Return Me.datumUkonceniRegistraceField
            End Get
            Set
                Me.datumUkonceniRegistraceField = value
                Me.RaisePropertyChanged("DatumUkonceniRegistrace")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs it with
        ''' DatumUkonceniRegistrace by the Specified name suffix: it writes the date only when the
        ''' flag is True and sets the flag to True when it reads that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumUkonceniRegistraceSpecified() As Boolean
            Get
                Return Me.datumUkonceniRegistraceFieldSpecified
            End Get
            Set
                Me.datumUkonceniRegistraceFieldSpecified = value
                Me.RaisePropertyChanged("DatumUkonceniRegistraceSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing address omits the element. A set address is written as a nested element at
        ''' position 8, and its own children follow the Order values declared in AdresaDpnType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Adresa() As AdresaDpnType
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a wrapper holding one Telefon element per entry. For example, two numbers
        ''' give a TelefonniKontakt element containing two Telefon children. IsNullable False means
        ''' a Nothing entry gets no xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=9),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Telefon", IsNullable:=false)>  _
        Public Property TelefonniKontakt() As String()
            Get
                ' The getter returns the stored array itself. Changing one of its slots alters
                ' this object without any PropertyChanged event, because only assigning a new
                ' array goes through the setter.
                Return Me.telefonniKontaktField
            End Get
            Set
                Me.telefonniKontaktField = value
                Me.RaisePropertyChanged("TelefonniKontakt")
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper pattern as TelefonniKontakt, with Email as the name of each item
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=10),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Email", IsNullable:=false)>  _
        Public Property EmailovyKontakt() As String()
            Get
                Return Me.emailovyKontaktField
            End Get
            Set
                Me.emailovyKontaktField = value
                Me.RaisePropertyChanged("EmailovyKontakt")
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper pattern again, with TypOdbornosti items at position 11, which
        ''' makes it the last element of the record.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=11),  _
         System.Xml.Serialization.XmlArrayItemAttribute("TypOdbornosti", IsNullable:=false)>  _
        Public Property Odbornosti() As String()
            Get
                Return Me.odbornostiField
            End Get
            Set
                Me.odbornostiField = value
                Me.RaisePropertyChanged("Odbornosti")
            End Set
        End Property
        
        ''' <summary>
        ''' Satisfies INotifyPropertyChanged. The event carries only the property name, never the
        ''' old or new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Only the setters above call this. Each call allocates new event args, and when nothing
        ''' has subscribed, RaiseEvent does nothing and reports no error.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ZmenaMistaPobytuType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class AdresaDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Both registration classes embed this type through their Adresa property. The XmlInclude
        ''' attribute on this class lets the serializer write and read ZmenaMistaPobytuType
        ''' instances wherever this type is declared, marking them with xsi:type.
        ''' </summary>
        Private uliceField As String
        
        Private cisloPopisneField As String
        
        Private cisloOrientacniField As String
        
        Private nazevObceField As String
        
        Private dodatekField As String
        
        Private postovniSmerovaciCisloField As String
        
        Private kodStatuField As String
        
        ''' <summary>
        ''' Children are written in Order 0 to 6. Each member is a reference type without nillable
        ''' marking, so a Nothing value leaves that element out instead of writing an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set
                Me.uliceField = value
                ' Every setter in this class follows the same pattern: store the value first, then
                ' notify with the literal property name, so renaming a property also requires
                ' changing its string.
                Me.RaisePropertyChanged("Ulice")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Dodatek() As String
            Get
                Return Me.dodatekField
            End Get
            Set
                Me.dodatekField = value
                Me.RaisePropertyChanged("Dodatek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set
                ' The string is stored and written exactly as given. Leading zeros, spaces and
                ' length are neither checked nor normalised anywhere in this class.
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property
        
        ''' <summary>
        ''' This class declares its own copy of the event and raiser, because it shares no base
        ''' class with the other types here.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class RegistraceIcpeVystupType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the same twelve members, names and element order as RegistraceIcpeType, plus the
        ''' hlavniIcpe pair. It does not inherit from that class, so one type can't be used in place
        ''' of the other and values must be copied member by member.
        ''' </summary>
        Private icpeField As String
        
        Private icoPzsField As String
        
        Private iczPzsField As String
        
        Private nazevRegistraceField As String
        
        Private jmenoLekareField As String
        
        Private kodSSZField As String
        
        Private datumRegistraceField As Date
        
        Private datumUkonceniRegistraceField As Date
        
        Private datumUkonceniRegistraceFieldSpecified As Boolean
        
        Private adresaField As AdresaDpnType
        
        Private telefonniKontaktField() As String
        
        Private emailovyKontaktField() As String
        
        Private odbornostiField() As String
        
        ''' <summary>
        ''' hlavniIcpeField is a Boolean value, so on its own it can't express absence. Together
        ''' with hlavniIcpeFieldSpecified it has three outcomes: attribute True, attribute False, or
        ''' no attribute at all.
        ''' </summary>
        Private hlavniIcpeField As Boolean
        
        Private hlavniIcpeFieldSpecified As Boolean
        
        ''' <summary>
        ''' The element sequence is numbered 0 to 11 exactly as in RegistraceIcpeType, so XML
        ''' written from either class lists the shared elements in the same order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IcoPzs() As String
            Get
                Return Me.icoPzsField
            End Get
            Set
                Me.icoPzsField = value
                Me.RaisePropertyChanged("IcoPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property IczPzs() As String
            Get
                Return Me.iczPzsField
            End Get
            Set
                Me.iczPzsField = value
                Me.RaisePropertyChanged("IczPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevRegistrace() As String
            Get
                Return Me.nazevRegistraceField
            End Get
            Set
                Me.nazevRegistraceField = value
                Me.RaisePropertyChanged("NazevRegistrace")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JmenoLekare() As String
            Get
                Return Me.jmenoLekareField
            End Get
            Set
                Me.jmenoLekareField = value
                Me.RaisePropertyChanged("JmenoLekare")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property KodSSZ() As String
            Get
                Return Me.kodSSZField
            End Get
            Set
                Me.kodSSZField = value
                Me.RaisePropertyChanged("KodSSZ")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumRegistrace() As Date
            Get
                Return Me.datumRegistraceField
            End Get
            Set
                Me.datumRegistraceField = value
                Me.RaisePropertyChanged("DatumRegistrace")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=7)>  _
        Public Property DatumUkonceniRegistrace() As Date
            Get
                Return Me.datumUkonceniRegistraceField
            End Get
            Set
                Me.datumUkonceniRegistraceField = value
                Me.RaisePropertyChanged("DatumUkonceniRegistrace")
            End Set
        End Property
        
        ''' <summary>
        ''' Works like the end-date flag in RegistraceIcpeType: False means no end-date element is
        ''' written, and reading XML that contains one sets this flag to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumUkonceniRegistraceSpecified() As Boolean
            Get
                Return Me.datumUkonceniRegistraceFieldSpecified
            End Get
            Set
                Me.datumUkonceniRegistraceFieldSpecified = value
                Me.RaisePropertyChanged("DatumUkonceniRegistraceSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Adresa() As AdresaDpnType
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=9),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Telefon", IsNullable:=false)>  _
        Public Property TelefonniKontakt() As String()
            Get
                Return Me.telefonniKontaktField
            End Get
            Set
                Me.telefonniKontaktField = value
                Me.RaisePropertyChanged("TelefonniKontakt")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=10),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Email", IsNullable:=false)>  _
        Public Property EmailovyKontakt() As String()
            Get
                Return Me.emailovyKontaktField
            End Get
            Set
                Me.emailovyKontaktField = value
                Me.RaisePropertyChanged("EmailovyKontakt")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=11),  _
         System.Xml.Serialization.XmlArrayItemAttribute("TypOdbornosti", IsNullable:=false)>  _
        Public Property Odbornosti() As String()
            Get
                Return Me.odbornostiField
            End Get
            Set
                Me.odbornostiField = value
                Me.RaisePropertyChanged("Odbornosti")
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML attribute named hlavniIcpe on this record's own element rather than as
        ''' a child element, which is why it has no Order. For example, hlavniIcpe True with
        ''' hlavniIcpeSpecified False produces no attribute at all.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property hlavniIcpe() As Boolean
            Get
                Return Me.hlavniIcpeField
            End Get
            Set
                Me.hlavniIcpeField = value
                Me.RaisePropertyChanged("hlavniIcpe")
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer pairs this flag with hlavniIcpe by name. It must be set to True for
        ''' either a True or a False value to appear in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hlavniIcpeSpecified() As Boolean
            Get
                Return Me.hlavniIcpeFieldSpecified
            End Get
            Set
                Me.hlavniIcpeFieldSpecified = value
                Me.RaisePropertyChanged("hlavniIcpeSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Has the same behaviour as the raisers in the other classes: a fresh args object per call
        ''' and no effect when there are no subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnZneplatniIcpeVystupDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratIcpeVystupDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVytvorIcpeVystupDataType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The abstract base holds no data, only the change event. Its XmlInclude list names the
        ''' three response classes below, so wherever this base type is declared, the serializer
        ''' writes xsi:type naming the concrete class and creates that class when reading.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so the derived response classes can notify from their setters. Visual Basic
        ''' only allows RaiseEvent inside the class that declares the event, so subclasses must go
        ''' through this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkrDpnZneplatniIcpeVystupDataType
        Inherits IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' Because its XmlType namespace differs from the base class's, this class's type name and,
        ''' by default, its child elements are qualified with the other namespace given in its
        ''' attribute.
        ''' </summary>
        Private zneplatnenoField As PriznakType
        
        ''' <summary>
        ''' Unlike Vytvoreno and Modifikovano in IkrDpnVytvorIcpeVystupDataType, this element has no
        ''' Specified flag controlling whether it is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Zneplatneno() As PriznakType
            Get
                Return Me.zneplatnenoField
            End Get
            Set
                Me.zneplatnenoField = value
                ' Calls the inherited raiser, because the event itself belongs to
                ' IkrOdpovedDataAbstractType.
                Me.RaisePropertyChanged("Zneplatneno")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkrDpnVratIcpeVystupDataType
        Inherits IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' The array has XmlElement but no XmlArray, so the records are written as repeated sibling
        ''' elements with no wrapper. For example, three records give three consecutive
        ''' RegistraceIcpe elements, and Nothing gives none.
        ''' </summary>
        Private registraceIcpeField() As RegistraceIcpeVystupType
        
        <System.Xml.Serialization.XmlElementAttribute("RegistraceIcpe", Order:=0)>  _
        Public Property RegistraceIcpe() As RegistraceIcpeVystupType()
            Get
                ' The getter returns the stored array, so replacing one record in a slot raises no
                ' event. Each record still raises its own PropertyChanged when its properties
                ' change.
                Return Me.registraceIcpeField
            End Get
            Set
                Me.registraceIcpeField = value
                Me.RaisePropertyChanged("RegistraceIcpe")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkrDpnVytvorIcpeVystupDataType
        Inherits IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' Icpe is a string that is omitted when Nothing. The two PriznakType members each come
        ''' with a Specified flag that decides whether they are written.
        ''' </summary>
        Private icpeField As String
        
        Private vytvorenoField As PriznakType
        
        Private vytvorenoFieldSpecified As Boolean
        
        Private modifikovanoField As PriznakType
        
        Private modifikovanoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
        
        ''' <summary>
        ''' Vytvoreno is written at position 1 only while VytvorenoSpecified is True, whatever value
        ''' it holds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Vytvoreno() As PriznakType
            Get
                Return Me.vytvorenoField
            End Get
            Set
                Me.vytvorenoField = value
                Me.RaisePropertyChanged("Vytvoreno")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. The serializer sets it to True when Vytvoreno
        ''' is present in the input and reads it on output to decide whether to emit Vytvoreno.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VytvorenoSpecified() As Boolean
            Get
                Return Me.vytvorenoFieldSpecified
            End Get
            Set
                Me.vytvorenoFieldSpecified = value
                Me.RaisePropertyChanged("VytvorenoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Modifikovano is independent of Vytvoreno: both, either one, or neither may appear,
        ''' depending only on their two flags.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Modifikovano() As PriznakType
            Get
                Return Me.modifikovanoField
            End Get
            Set
                Me.modifikovanoField = value
                Me.RaisePropertyChanged("Modifikovano")
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with Modifikovano by the Specified naming rule, exactly as VytvorenoSpecified
        ''' pairs with Vytvoreno.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ModifikovanoSpecified() As Boolean
            Get
                Return Me.modifikovanoFieldSpecified
            End Get
            Set
                Me.modifikovanoFieldSpecified = value
                Me.RaisePropertyChanged("ModifikovanoSpecified")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' itemField holds the text of whichever sub-code element is present, and
        ''' itemElementNameField records which of the three element names that text belongs under.
        ''' </summary>
        Private itemField As String
        
        Private itemElementNameField As ItemChoiceType
        
        Private popisField As String
        
        ''' <summary>
        ''' XmlChoiceIdentifier makes a single string map to one of three alternative elements, all
        ''' at position 0. For example, Item "E1" with ItemElementName set to the VarovaniSubKod
        ''' member writes a VarovaniSubKod element containing E1. On read, the name found is stored
        ''' back into ItemElementName.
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
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        ''' <summary>
        ''' Kept out of the XML by XmlIgnore, but the serializer reads it to choose Item's element
        ''' name. The enum's member names must match the three element names listed on Item, and it
        ''' must be set before writing or the default member is used.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        ''' <summary>
        ''' Popis follows the chosen sub-code element and is left out when it is Nothing.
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
        ''' Every setter in this class, including the choice name setter, notifies through here, so
        ''' setting Item and ItemElementName one after the other raises two separate events.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
