' Defines data classes that XmlSerializer maps to and from XML elements. At the top,
' nacteni_predpisu_epo_odpoved_type pairs one nacteni_predpisu_doklad_odpoved_type record with a
' zprava_odpoved_type, and that record nests nacteni_pacient_type, nacteni_predepisujici_type and
' further typed members. identifikace_dokladu_type stands alone with two string identifiers. Each
' class keeps every property in a private field, and each setter stores the value and then raises
' PropertyChanged, so bound listeners see every assignment. Optional value members are paired with
' an XmlIgnore'd Specified flag that decides whether the element is written at all. The Order
' values fix the sequence in which the serializer writes elements.
Option Strict On
Option Explicit On


Namespace CUEPService
    
    ''' <summary>
    ''' Maps to the XML type named in the namespace given by XmlType. Serializable also allows
    ''' runtime serialization, and DebuggerStepThrough makes the debugger step over these simple
    ''' accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predepisujici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Uzivatel. When it is Nothing, the serializer writes no Uzivatel
        ''' element, because the element is not declared nullable. When present, the element is
        ''' qualified with a namespace different from this type's own.
        ''' </summary>
        Private uzivatelField As identifikovana_osoba_type
        
        ''' <summary>
        ''' The string fields follow the same rule: Nothing leaves the element out, and any other
        ''' value is written as given, with no length or format check here.
        ''' </summary>
        Private oddeleniField As String
        
        Private iCZField As String
        
        Private iCPField As String
        
        ''' <summary>
        ''' PZS, like Uzivatel, is written in the other namespace given on its attribute, so a
        ''' reader must match it there and not in this type's namespace.
        ''' </summary>
        Private pZSField As identifikovany_poskytovatel_type
        
        Private telefonField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Odbornost holds Order 7, the last position in this type, so an element added later needs
        ''' a higher Order to keep the current sequence intact.
        ''' </summary>
        Private odbornostField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Uzivatel() As identifikovana_osoba_type
            Get
                Return Me.uzivatelField
            End Get
            Set
                ' The field is stored before the event fires, so a handler that reads Uzivatel
                ' sees the new value. No equality check is made, so assigning the same object
                ' again still raises the event.
                Me.uzivatelField = value
                ' The name passed is a string literal that must match the property name exactly,
                ' or listeners that filter on the name miss the change. Renaming the property
                ' means updating both.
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
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=4)>  _
        Public Property PZS() As identifikovany_poskytovatel_type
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
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged for this class alone. Each class in this namespace
        ''' declares its own event and helper, with no shared base beyond Object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Used by every setter of this class. It is Protected so a derived class can report its
        ''' own properties through the same event, and it builds a new PropertyChangedEventArgs on
        ''' each call.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the data placed under Pacient in nacteni_predpisu_doklad_odpoved_type. Its object and
    ''' string members are left out of the XML when Nothing, while Notifikace, Hmotnost and Pohlavi
    ''' are instead controlled by Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_pacient_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Totoznost is written in a namespace different from this type's own, so a reader must
        ''' match it there and not in the surrounding element's namespace.
        ''' </summary>
        Private totoznostField As totoznost_type
        
        Private cpField As String
        
        Private zpField As String
        
        Private telefonField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Paired with notifikaceFieldSpecified. The serializer writes Notifikace only while
        ''' NotifikaceSpecified is True, and it sets that flag to True when it reads the element.
        ''' </summary>
        Private notifikaceField As notifikace
        
        Private notifikaceFieldSpecified As Boolean
        
        Private vezniceField As String
        
        ''' <summary>
        ''' As a Decimal, Hmotnost cannot be Nothing, so HmotnostSpecified is the only way to leave
        ''' it out. For example, Hmotnost 72.5 with the flag False writes nothing; with the flag
        ''' True it writes 72.5 in invariant format, whatever the current culture.
        ''' </summary>
        Private hmotnostField As Decimal
        
        Private hmotnostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Pohlavi follows the same Specified pairing as Notifikace and Hmotnost.
        ''' </summary>
        Private pohlaviField As pohlavi
        
        Private pohlaviFieldSpecified As Boolean
        
        Private kontaktniAdresaField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Notifikace() As notifikace
            Get
                Return Me.notifikaceField
            End Get
            Set
                ' Assigning Notifikace leaves NotifikaceSpecified untouched. Code that sets a
                ' value must also set the flag to True, or the value is not written, and the two
                ' assignments raise two separate PropertyChanged events.
                Me.notifikaceField = value
                Me.RaisePropertyChanged("Notifikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NotifikaceSpecified() As Boolean
            Get
                Return Me.notifikaceFieldSpecified
            End Get
            Set
                ' Setting the flag to False removes a value from the output without clearing the
                ' stored Notifikace value itself.
                Me.notifikaceFieldSpecified = value
                Me.RaisePropertyChanged("NotifikaceSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Veznice() As String
            Get
                Return Me.vezniceField
            End Get
            Set
                Me.vezniceField = value
                Me.RaisePropertyChanged("Veznice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Hmotnost() As Decimal
            Get
                Return Me.hmotnostField
            End Get
            Set
                ' After reading XML that has no Hmotnost element, this field stays zero and
                ' HmotnostSpecified stays False. The flag, not the zero, tells a missing element
                ' apart from a real 0.
                Me.hmotnostField = value
                Me.RaisePropertyChanged("Hmotnost")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HmotnostSpecified() As Boolean
            Get
                Return Me.hmotnostFieldSpecified
            End Get
            Set
                Me.hmotnostFieldSpecified = value
                Me.RaisePropertyChanged("HmotnostSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Pohlavi() As pohlavi
            Get
                Return Me.pohlaviField
            End Get
            Set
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
                Me.pohlaviFieldSpecified = value
                Me.RaisePropertyChanged("PohlaviSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property KontaktniAdresa() As String
            Get
                Return Me.kontaktniAdresaField
            End Get
            Set
                ' KontaktniAdresa holds Order 9, the last position, so a new element appended to
                ' this type needs Order 10 or higher.
                Me.kontaktniAdresaField = value
                Me.RaisePropertyChanged("KontaktniAdresa")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same notification helper as in the other classes; the event and helper belong to this
        ''' class only.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Main record carried in Doklad of nacteni_predpisu_epo_odpoved_type. It gathers identifiers,
    ''' dates, nested pacient and predepisujici data, three poukaz objects, diagnoza strings,
    ''' enumerations, Vydej entries and timestamps, written in Order 0 through 24.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ID_Dokladu is a plain string with no format check here. Any value is accepted, and
        ''' Nothing leaves the element out.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' DatumVystaveni and PlatnostDo have no Specified flag, so they are always written; if
        ''' never assigned, they carry the default Date value.
        ''' </summary>
        Private datumVystaveniField As Date
        
        Private platnostDoField As Date
        
        ''' <summary>
        ''' DatumUplatneni is optional through datumUplatneniFieldSpecified. Like the two dates
        ''' before it, it is serialized with DataType date, which writes only year, month and day.
        ''' </summary>
        Private datumUplatneniField As Date
        
        Private datumUplatneniFieldSpecified As Boolean
        
        ''' <summary>
        ''' With its Specified flag, Rodina has three outcomes in the XML: absent when
        ''' RodinaSpecified is False, and true or false when the flag is True.
        ''' </summary>
        Private rodinaField As Boolean
        
        Private rodinaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The nested objects from here to Lecebna are written only when not Nothing, each at most
        ''' once and at its own Order position.
        ''' </summary>
        Private pacientField As nacteni_pacient_type
        
        Private predepisujiciField As nacteni_predepisujici_type
        
        Private revizeField As nacteni_revize_type
        
        Private foniatrickaField As nacteni_poukaz_foniatricka_epo_type
        
        Private optickaField As nacteni_poukaz_opticka_epo_type
        
        Private lecebnaField As nacteni_poukaz_lecebna_epo_type
        
        Private diagnozaField As String
        
        ''' <summary>
        ''' OstatniDiagnozy serializes as a wrapper element holding one Diagnoza child per array
        ''' entry. A Nothing array leaves out the wrapper, and because IsNullable is False, a
        ''' Nothing entry is not written as an xsi:nil element.
        ''' </summary>
        Private ostatniDiagnozyField() As String
        
        Private poznField As String
        
        Private poznamkaPredepisujiciProZPField As String
        
        Private poznamkaZPProPredepisujicihoField As String
        
        ''' <summary>
        ''' DruhPojisteni is controlled by DruhPojisteniSpecified, unlike StavPoukazu and
        ''' StavSchvalovani, which have no flag.
        ''' </summary>
        Private druhPojisteniField As druh_pojisteni
        
        Private druhPojisteniFieldSpecified As Boolean
        
        ''' <summary>
        ''' StavPoukazu and StavSchvalovani are always written. A record that never assigns them
        ''' writes the enumeration's zero value.
        ''' </summary>
        Private stavPoukazuField As stav_elektronickeho_poukazu
        
        Private stavSchvalovaniField As stav_schvalovani_poukazu
        
        ''' <summary>
        ''' Vydej puts XmlElement on an array, so entries become repeated Vydej elements directly
        ''' inside this record, with no wrapper. A Nothing or empty array writes no Vydej element at
        ''' all.
        ''' </summary>
        Private vydejField() As nacteni_zkraceny_vydej_epo_doklad_odpoved_type
        
        ''' <summary>
        ''' PocetPriloh has no Specified flag and is always written, as 0 when never set. It is
        ''' stored as given and not checked against any other member.
        ''' </summary>
        Private pocetPrilohField As Integer
        
        ''' <summary>
        ''' BlokovatProVydejnu works like Rodina: its Specified flag decides whether the element
        ''' appears at all.
        ''' </summary>
        Private blokovatProVydejnuField As Boolean
        
        Private blokovatProVydejnuFieldSpecified As Boolean
        
        Private vydejnaICOField As String
        
        ''' <summary>
        ''' Zalozeni and Zmena carry no DataType, so unlike the date-only members above, they are
        ''' written with both date and time parts. Both are always written.
        ''' </summary>
        Private zalozeniField As Date
        
        Private zmenaField As Date
        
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set
                ' Any time of day in the assigned value is dropped on serialization because of
                ' DataType date. For example, a value set to 14:30 reads back as midnight of the
                ' same day.
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property PlatnostDo() As Date
            Get
                Return Me.platnostDoField
            End Get
            Set
                Me.platnostDoField = value
                Me.RaisePropertyChanged("PlatnostDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property DatumUplatneni() As Date
            Get
                Return Me.datumUplatneniField
            End Get
            Set
                ' Assigning here does not set DatumUplatneniSpecified; both must be set for the
                ' date to be written.
                Me.datumUplatneniField = value
                Me.RaisePropertyChanged("DatumUplatneni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumUplatneniSpecified() As Boolean
            Get
                Return Me.datumUplatneniFieldSpecified
            End Get
            Set
                Me.datumUplatneniFieldSpecified = value
                Me.RaisePropertyChanged("DatumUplatneniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Rodina() As Boolean
            Get
                Return Me.rodinaField
            End Get
            Set
                Me.rodinaField = value
                Me.RaisePropertyChanged("Rodina")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RodinaSpecified() As Boolean
            Get
                Return Me.rodinaFieldSpecified
            End Get
            Set
                Me.rodinaFieldSpecified = value
                Me.RaisePropertyChanged("RodinaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Pacient() As nacteni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                ' Replacing Pacient raises PropertyChanged on this record only. Later changes
                ' inside the nacteni_pacient_type object raise that object's own event, not this
                ' one.
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Predepisujici() As nacteni_predepisujici_type
            Get
                Return Me.predepisujiciField
            End Get
            Set
                Me.predepisujiciField = value
                Me.RaisePropertyChanged("Predepisujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Revize() As nacteni_revize_type
            Get
                Return Me.revizeField
            End Get
            Set
                Me.revizeField = value
                Me.RaisePropertyChanged("Revize")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Foniatricka() As nacteni_poukaz_foniatricka_epo_type
            Get
                Return Me.foniatrickaField
            End Get
            Set
                Me.foniatrickaField = value
                Me.RaisePropertyChanged("Foniatricka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Opticka() As nacteni_poukaz_opticka_epo_type
            Get
                Return Me.optickaField
            End Get
            Set
                Me.optickaField = value
                Me.RaisePropertyChanged("Opticka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Lecebna() As nacteni_poukaz_lecebna_epo_type
            Get
                Return Me.lecebnaField
            End Get
            Set
                Me.lecebnaField = value
                Me.RaisePropertyChanged("Lecebna")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property Diagnoza() As String
            Get
                Return Me.diagnozaField
            End Get
            Set
                Me.diagnozaField = value
                Me.RaisePropertyChanged("Diagnoza")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=12),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Diagnoza", IsNullable:=false)>  _
        Public Property OstatniDiagnozy() As String()
            Get
                Return Me.ostatniDiagnozyField
            End Get
            Set
                ' The array reference is stored as given, not copied. Changing elements in place
                ' afterwards alters this record without raising PropertyChanged; only assigning a
                ' new array notifies.
                Me.ostatniDiagnozyField = value
                Me.RaisePropertyChanged("OstatniDiagnozy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property PoznamkaPredepisujiciProZP() As String
            Get
                Return Me.poznamkaPredepisujiciProZPField
            End Get
            Set
                Me.poznamkaPredepisujiciProZPField = value
                Me.RaisePropertyChanged("PoznamkaPredepisujiciProZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property DruhPojisteni() As druh_pojisteni
            Get
                Return Me.druhPojisteniField
            End Get
            Set
                Me.druhPojisteniField = value
                Me.RaisePropertyChanged("DruhPojisteni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DruhPojisteniSpecified() As Boolean
            Get
                Return Me.druhPojisteniFieldSpecified
            End Get
            Set
                Me.druhPojisteniFieldSpecified = value
                Me.RaisePropertyChanged("DruhPojisteniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property StavPoukazu() As stav_elektronickeho_poukazu
            Get
                Return Me.stavPoukazuField
            End Get
            Set
                Me.stavPoukazuField = value
                Me.RaisePropertyChanged("StavPoukazu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property StavSchvalovani() As stav_schvalovani_poukazu
            Get
                Return Me.stavSchvalovaniField
            End Get
            Set
                Me.stavSchvalovaniField = value
                Me.RaisePropertyChanged("StavSchvalovani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Vydej", Order:=19)>  _
        Public Property Vydej() As nacteni_zkraceny_vydej_epo_doklad_odpoved_type()
            Get
                Return Me.vydejField
            End Get
            Set
                ' Same reference handling as OstatniDiagnozy. Entries keep the order of the Vydej
                ' elements, and that order is also the order they are written in.
                Me.vydejField = value
                Me.RaisePropertyChanged("Vydej")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property PocetPriloh() As Integer
            Get
                Return Me.pocetPrilohField
            End Get
            Set
                Me.pocetPrilohField = value
                Me.RaisePropertyChanged("PocetPriloh")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property BlokovatProVydejnu() As Boolean
            Get
                Return Me.blokovatProVydejnuField
            End Get
            Set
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property VydejnaICO() As String
            Get
                Return Me.vydejnaICOField
            End Get
            Set
                Me.vydejnaICOField = value
                Me.RaisePropertyChanged("VydejnaICO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property Zalozeni() As Date
            Get
                Return Me.zalozeniField
            End Get
            Set
                ' Zalozeni and Zmena are stored independently; nothing here requires Zmena to be
                ' later than Zalozeni.
                Me.zalozeniField = value
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property Zmena() As Date
            Get
                Return Me.zmenaField
            End Get
            Set
                Me.zmenaField = value
                Me.RaisePropertyChanged("Zmena")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same notification helper; note that no setter in this class checks for an unchanged
        ''' value before raising.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Top-level pairing of one Doklad record with a ZpravaOdpoved object. Either may be Nothing,
    ''' in which case its element is left out, so a reader should check Doklad before following it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_epo_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As nacteni_predpisu_doklad_odpoved_type
        
        ''' <summary>
        ''' ZpravaOdpoved is written in a namespace other than this type's own, as are Uzivatel, PZS
        ''' and Totoznost.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_predpisu_doklad_odpoved_type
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
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries two string identifiers, ID_Podani then ID_Dokladu, in that element order. Nothing
    ''' here ties them to a nacteni_predpisu_doklad_odpoved_type, whose own ID_Dokladu is a separate
    ''' field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class identifikace_dokladu_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private iD_PodaniField As String
        
        Private iD_DokladuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Podani() As String
            Get
                Return Me.iD_PodaniField
            End Get
            Set
                ' No validation is applied; the string is stored, and the change is reported as
                ' is.
                Me.iD_PodaniField = value
                Me.RaisePropertyChanged("ID_Podani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same helper as in the other classes; listeners get the literal property name passed by
        ''' each setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
