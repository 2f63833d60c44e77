' Defines XML-serializable message classes for one request and response exchange.
' vypis_provedeneho_ockovani_dotaz_type wraps a vypis_provedeneho_ockovani_doklad_dotaz_type whose
' Pristupujici, Pacient and Filtr parts make up the query. vypis_provedeneho_ockovani_odpoved_type
' carries the returned Doklad, any number of chyba_type entries and a ZpravaOdpoved. XmlSerializer
' reads and writes elements in each property's declared Order, switching to the shared common
' namespace where a property names one. Every class implements or inherits INotifyPropertyChanged,
' and each setter stores its value and then raises PropertyChanged with the property's name.
Option Strict On
Option Explicit On


Namespace CUZOService
    
    ''' <summary>
    ''' The XmlType namespace decides which XML namespace this type's child elements use.
    ''' DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") opens the file in code view rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class identifikovany_poskytovatel_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The backing fields start as Nothing and stay so until a setter or the deserializer
        ''' assigns them. XmlSerializer leaves a Nothing string or object out of the output instead
        ''' of writing an empty element.
        ''' </summary>
        Private kodField As String
        
        Private nazevField As String
        
        Private icField As String
        
        Private dICField As String
        
        Private telefonField As String
        
        ''' <summary>
        ''' Holds a nested adresa_type, written as a child element. AdresaTextem is a separate
        ''' string element, and nothing in this class keeps the two in step.
        ''' </summary>
        Private adresaField As adresa_type
        
        Private adresaTextemField As String
        
        ''' <summary>
        ''' Order fixes element position, so XmlSerializer writes Kod, Nazev, IC, DIC, Telefon,
        ''' Adresa, AdresaTextem in that sequence and expects it when reading. Once any serialized
        ''' property here carries Order, all of them must, or building the serializer throws.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                ' The literal must match the property name exactly, because listeners such as data
                ' bindings compare it. The event fires on every assignment, even when the new
                ' value equals the old one.
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property IC() As String
            Get
                Return Me.icField
            End Get
            Set
                Me.icField = value
                Me.RaisePropertyChanged("IC")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DIC() As String
            Get
                Return Me.dICField
            End Get
            Set
                Me.dICField = value
                Me.RaisePropertyChanged("DIC")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property AdresaTextem() As String
            Get
                Return Me.adresaTextemField
            End Get
            Set
                Me.adresaTextemField = value
                Me.RaisePropertyChanged("AdresaTextem")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements ties this event to INotifyPropertyChanged, so binding code holding the
        ''' interface sees it. VB backs it with the hidden PropertyChangedEvent field that
        ''' RaisePropertyChanged reads.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so subclasses can use it. A VB subclass cannot raise an inherited event
        ''' directly and must go through this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the check and the call cannot leave a Nothing delegate to invoke.
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and the method returns without doing
            ' anything.
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The response root. Doklad holds the result, while Chyba and ZpravaOdpoved come from the
    ''' common namespace even though this type itself sits in the other namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As vypis_provedeneho_ockovani_doklad_odpoved_type
        
        ''' <summary>
        ''' Either Nothing or an array of error entries. Each element of the array is written as its
        ''' own XML element.
        ''' </summary>
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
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
        
        ''' <summary>
        ''' The explicit name and namespace make each array item a repeated Chyba sibling in the
        ''' common namespace, with no wrapping element. For example, a two-item array yields two
        ''' consecutive Chyba elements between Doklad and ZpravaOdpoved, and Nothing yields none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", [Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                Return Me.chybaField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged. Changing an element
                ' inside the existing array raises nothing.
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        ''' <summary>
        ''' This element is written last, after every Chyba element, and in the common namespace
        ''' rather than this type's own.
        ''' </summary>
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
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Four optional string elements, written as Kod, Skupina, Popis, Doporuceni in that order. Any
    ''' that are Nothing are omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class chyba_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private kodField As String
        
        Private skupinaField As String
        
        Private popisField As String
        
        Private doporuceniField As String
        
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
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The filter part of the query. ID_Dokladu and NemocKod are plain optional strings, while each
    ''' date is paired with a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_doklad_filtr_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' Date is a value type and cannot be Nothing. Its default therefore cannot mean absent,
        ''' and datumOdFieldSpecified records instead whether a value was given.
        ''' </summary>
        Private datumOdField As Date
        
        Private datumOdFieldSpecified As Boolean
        
        Private datumDoField As Date
        
        Private datumDoFieldSpecified As Boolean
        
        Private nemocKodField As String
        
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
        
        ''' <summary>
        ''' DataType "date" maps the value to xs:date, so only the calendar day is written and any
        ''' time of day is dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML, and XmlSerializer recognises the name pattern.
        ''' It writes DatumOd only when this flag is True and sets the flag True when it reads a
        ''' DatumOd element. Assigning DatumOd without also setting DatumOdSpecified = True sends no
        ''' date at all.
        ''' </summary>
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
        
        ''' <summary>
        ''' Same pairing as DatumOd: the value is written only when DatumDoSpecified is True, and
        ''' only its date part is kept.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
        ''' <summary>
        ''' Set this to True along with DatumDo. Otherwise the serializer omits DatumDo, whatever
        ''' value it holds.
        ''' </summary>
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
        
        ''' <summary>
        ''' Written last in the filter, after both dates. Nothing leaves it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NemocKod() As String
            Get
                Return Me.nemocKodField
            End Get
            Set
                Me.nemocKodField = value
                Me.RaisePropertyChanged("NemocKod")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The query body sent inside vypis_provedeneho_ockovani_dotaz_type. It holds Pristupujici
    ''' (common namespace), then Pacient and Filtr, in that element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        Private pacientField As lz_ztotozneni_pacient_type
        
        Private filtrField As vypis_provedeneho_ockovani_doklad_filtr_type
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        ''' <summary>
        ''' The property is declared as the base lz_ztotozneni_pacient_type, but it may hold any of
        ''' its subclasses. XmlSerializer then adds an xsi:type attribute naming the actual class,
        ''' and it uses that attribute on reading to create the matching subclass.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Filtr() As vypis_provedeneho_ockovani_doklad_filtr_type
            Get
                Return Me.filtrField
            End Get
            Set
                Me.filtrField = value
                Me.RaisePropertyChanged("Filtr")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The three XmlInclude entries let the serializer accept ztotozneni_pacient_type,
    ''' ulozeni_pacient_type and priprava_ztotozneni_pacient_type wherever this base type is
    ''' declared. A subclass missing from the list makes serialization throw
    ''' InvalidOperationException. The base type carries only Totoznost and OckovaciPrukaz.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ztotozneni_pacient_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ulozeni_pacient_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(priprava_ztotozneni_pacient_type)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class lz_ztotozneni_pacient_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private totoznostField As totoznost_type
        
        Private ockovaciPrukazField As String
        
        ''' <summary>
        ''' Totoznost is written in the common namespace, first among all patient elements,
        ''' including those of every subclass.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Totoznost() As totoznost_type
            Get
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
                Me.RaisePropertyChanged("Totoznost")
            End Set
        End Property
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds an optional Pohlavi to the base patient. Its own XmlInclude list covers its two
    ''' subclasses for properties declared as this type. It declares no event and reuses the
    ''' inherited PropertyChanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ulozeni_pacient_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(priprava_ztotozneni_pacient_type)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class ztotozneni_pacient_type
        Inherits lz_ztotozneni_pacient_type
        
        Private pohlaviField As pohlavi
        
        Private pohlaviFieldSpecified As Boolean
        
        ''' <summary>
        ''' Order counts only within this class. XmlSerializer writes the base class elements first,
        ''' so the element sequence is Totoznost, OckovaciPrukaz, Pohlavi.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pohlavi() As pohlavi
            Get
                Return Me.pohlaviField
            End Get
            Set
                Me.pohlaviField = value
                ' Calls the inherited Protected RaisePropertyChanged, because this subclass cannot
                ' raise the base class's PropertyChanged event itself.
                Me.RaisePropertyChanged("Pohlavi")
            End Set
        End Property
        
        ''' <summary>
        ''' Pohlavi is written only when this flag is True. Reading a Pohlavi element sets the flag
        ''' True, so a caller must set it alongside Pohlavi for the value to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PohlaviSpecified() As Boolean
            Get
                Return Me.pohlaviFieldSpecified
            End Get
            Set
                Me.pohlaviFieldSpecified = value
                Me.RaisePropertyChanged("PohlaviSpecified")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Extends ztotozneni_pacient_type with contact-style fields. The full element order is
    ''' Totoznost, OckovaciPrukaz, Pohlavi, CP, ZP, Telefon, Email, Notifikace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class ulozeni_pacient_type
        Inherits ztotozneni_pacient_type
        
        Private cpField As String
        
        Private zpField As String
        
        Private telefonField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Paired with notifikaceFieldSpecified in the same way as Pohlavi, so the value travels
        ''' only when the flag is set.
        ''' </summary>
        Private notifikaceField As notifikace
        
        Private notifikaceFieldSpecified As Boolean
        
        ''' <summary>
        ''' Order restarts at 0 here. These elements follow all inherited ones, and CP comes right
        ''' after Pohlavi.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
                Me.RaisePropertyChanged("CP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ZP() As String
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
                Me.RaisePropertyChanged("ZP")
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of identifikovany_poskytovatel_type.Telefon. The two share a name and type
        ''' but have no link, and setting one never affects the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        ''' <summary>
        ''' Written last among this class's elements, and only when NotifikaceSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Notifikace() As notifikace
            Get
                Return Me.notifikaceField
            End Get
            Set
                Me.notifikaceField = value
                Me.RaisePropertyChanged("Notifikace")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Leaving it False drops Notifikace from
        ''' the output even after Notifikace has been assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NotifikaceSpecified() As Boolean
            Get
                Return Me.notifikaceFieldSpecified
            End Get
            Set
                Me.notifikaceFieldSpecified = value
                Me.RaisePropertyChanged("NotifikaceSpecified")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A sibling of ulozeni_pacient_type, not a subclass of it. It adds only RC after Pohlavi and
    ''' has none of CP, ZP, Telefon, Email or Notifikace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class priprava_ztotozneni_pacient_type
        Inherits ztotozneni_pacient_type
        
        Private rcField As String
        
        ''' <summary>
        ''' Order 0 within this class places RC right after the inherited Pohlavi element, or after
        ''' OckovaciPrukaz when Pohlavi is not specified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RC() As String
            Get
                Return Me.rcField
            End Get
            Set
                Me.rcField = value
                Me.RaisePropertyChanged("RC")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The request root. Doklad carries the query built from
    ''' vypis_provedeneho_ockovani_doklad_dotaz_type, and Zprava follows in the common namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As vypis_provedeneho_ockovani_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As vypis_provedeneho_ockovani_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        ''' <summary>
        ''' The explicit namespace puts the Zprava element in the common namespace, even though
        ''' Doklad and the type itself use this type's own namespace.
        ''' </summary>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same null-guarded pattern as in the other root classes. Each class that implements the
        ''' interface keeps its own copy of this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
