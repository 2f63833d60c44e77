' Defines data classes that XmlSerializer maps to and from XML: the top-level
' zalozeni_predpisu_epo_doklad_dotaz_type holds a patient, prescriber and revision object plus
' three optional sub-objects, and each property becomes one element in the position given by its
' Order value. The caller builds this object graph and hands it to XmlSerializer, which walks the
' properties in Order sequence. For each optional value-type member, the serializer reads the
' matching Specified flag to decide whether the element is written. Every setter stores its value
' and then raises PropertyChanged through the class's protected RaisePropertyChanged, so bound
' views see each change, including changes to the Specified flags. Derived classes add their
' elements after those of their base and reuse the base's notification helper.
Namespace CUEPService

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(zmena_predpisu_epo_doklad_dotaz_type))>  _
Partial Public Class zalozeni_predpisu_epo_doklad_dotaz_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' XmlSerializer writes this class's elements in Order 0 to 15. Once one member carries an
    ''' Order, every serialized member of the class must carry one, so a new property needs its own
    ''' unused Order number. The XmlInclude on the class lets a member typed as this class hold a
    ''' zmena_predpisu_epo_doklad_dotaz_type instance, which is then written with an xsi:type
    ''' attribute and read back as that derived type.
    ''' </summary>
    Private datumVystaveniField As Date
    
    Private platnostDoField As Date
    
    Private rodinaField As Boolean
    
    ''' <summary>
    ''' A Boolean can never be Nothing, so this flag is the only record of whether the Rodina
    ''' element exists. It starts False, so setting Rodina to True still writes nothing until
    ''' RodinaSpecified is also set to True.
    ''' </summary>
    Private rodinaFieldSpecified As Boolean
    
    ''' <summary>
    ''' The reference fields from here down to lecebnaField start as Nothing, and XmlSerializer
    ''' omits the element of any reference property that is Nothing.
    ''' </summary>
    Private pacientField As ulozeni_pacient_type
    
    Private predepisujiciField As ulozeni_predepisujici_type
    
    Private revizeField As ulozeni_revize_type
    
    Private foniatrickaField As ulozeni_poukaz_foniatricka_epo_type
    
    Private optickaField As ulozeni_poukaz_opticka_epo_type
    
    Private lecebnaField As ulozeni_poukaz_lecebna_epo_type
    
    Private diagnozaField As String
    
    ''' <summary>
    ''' Backs OstatniDiagnozy; it stays Nothing until assigned or read from a document that contains
    ''' the container element.
    ''' </summary>
    Private ostatniDiagnozyField() As String
    
    Private poznField As String
    
    Private poznamkaPredepisujiciProZPField As String
    
    Private druhPojisteniField As druh_pojisteni
    
    ''' <summary>
    ''' Follows the same pattern as rodinaFieldSpecified: the DruhPojisteni element is written only
    ''' while this flag is True, whatever druhPojisteniField holds.
    ''' </summary>
    Private druhPojisteniFieldSpecified As Boolean
    
    ''' <summary>
    ''' Neither this field nor stavSchvalovaniField has a Specified partner. Their elements are
    ''' therefore always written, carrying the enum's zero value when they were never assigned.
    ''' </summary>
    Private stavPoukazuField As ulozeni_stav_elektronickeho_poukazu
    
    Private stavSchvalovaniField As ulozeni_stav_schvalovani_poukazu
    
    ''' <summary>
    ''' DataType "date" writes only the calendar part, so any time of day is dropped on write and
    ''' comes back as midnight on read. With no Specified flag, an unassigned property still writes
    ''' Date's default value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date",  _
    Order:=0)>  _
    Public Property DatumVystaveni() As Date
        Get
            Return Me.datumVystaveniField
        End Get
        Set
            Me.datumVystaveniField = value
            Me.RaisePropertyChanged("DatumVystaveni")
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same date-only mapping as DatumVystaveni. Nothing here checks how the two dates
    ''' relate, so the setter accepts any value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date",  _
    Order:=1)>  _
    Public Property PlatnostDo() As Date
        Get
            Return Me.platnostDoField
        End Get
        Set
            Me.platnostDoField = value
            Me.RaisePropertyChanged("PlatnostDo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Rodina() As Boolean
        Get
            Return Me.rodinaField
        End Get
        Set
            Me.rodinaField = value
            Me.RaisePropertyChanged("Rodina")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag from becoming an element of its own. XmlSerializer pairs it with
    ''' Rodina purely by the name Rodina plus "Specified", so renaming either property silently
    ''' breaks the pairing. On read, the serializer sets this flag to True when the Rodina element
    ''' is present.
    ''' </summary>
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
    
    ''' <summary>
    ''' Reading or writing Pacient passes the same ulozeni_pacient_type object, with no copy.
    ''' Changes made to that object's properties raise PropertyChanged on the patient object, not on
    ''' this one.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Pacient() As ulozeni_pacient_type
        Get
            Return Me.pacientField
        End Get
        Set
            Me.pacientField = value
            Me.RaisePropertyChanged("Pacient")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Predepisujici() As ulozeni_predepisujici_type
        Get
            Return Me.predepisujiciField
        End Get
        Set
            Me.predepisujiciField = value
            Me.RaisePropertyChanged("Predepisujici")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Revize() As ulozeni_revize_type
        Get
            Return Me.revizeField
        End Get
        Set
            Me.revizeField = value
            Me.RaisePropertyChanged("Revize")
        End Set
    End Property
    
    ''' <summary>
    ''' Foniatricka, Opticka and Lecebna take Orders 6 to 8. No setter clears the other two, so
    ''' several can be set at once, and each one that is not Nothing is written in Order sequence.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property Foniatricka() As ulozeni_poukaz_foniatricka_epo_type
        Get
            Return Me.foniatrickaField
        End Get
        Set
            Me.foniatrickaField = value
            Me.RaisePropertyChanged("Foniatricka")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Opticka() As ulozeni_poukaz_opticka_epo_type
        Get
            Return Me.optickaField
        End Get
        Set
            Me.optickaField = value
            Me.RaisePropertyChanged("Opticka")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property Lecebna() As ulozeni_poukaz_lecebna_epo_type
        Get
            Return Me.lecebnaField
        End Get
        Set
            Me.lecebnaField = value
            Me.RaisePropertyChanged("Lecebna")
        End Set
    End Property
    
    ''' <summary>
    ''' A single string element, omitted when Nothing. An empty string is still written, as an empty
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property Diagnoza() As String
        Get
            Return Me.diagnozaField
        End Get
        Set
            Me.diagnozaField = value
            Me.RaisePropertyChanged("Diagnoza")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArray writes a container element named OstatniDiagnozy, and XmlArrayItem names each entry
    ''' Diagnoza; for example, a two-string array yields one container with two Diagnoza children. A
    ''' Nothing array writes no container at all. The setter keeps the caller's array reference, so
    ''' later edits to its items raise no notification.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=10),  _
     System.Xml.Serialization.XmlArrayItemAttribute("Diagnoza", IsNullable:=false)>  _
    Public Property OstatniDiagnozy() As String()
        Get
            Return Me.ostatniDiagnozyField
        End Get
        Set
            Me.ostatniDiagnozyField = value
            Me.RaisePropertyChanged("OstatniDiagnozy")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property Pozn() As String
        Get
            Return Me.poznField
        End Get
        Set
            Me.poznField = value
            Me.RaisePropertyChanged("Pozn")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property PoznamkaPredepisujiciProZP() As String
        Get
            Return Me.poznamkaPredepisujiciProZPField
        End Get
        Set
            Me.poznamkaPredepisujiciProZPField = value
            Me.RaisePropertyChanged("PoznamkaPredepisujiciProZP")
        End Set
    End Property
    
    ''' <summary>
    ''' Written only while DruhPojisteniSpecified is True; otherwise the element is left out, even
    ''' if a value was assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property DruhPojisteni() As druh_pojisteni
        Get
            Return Me.druhPojisteniField
        End Get
        Set
            Me.druhPojisteniField = value
            Me.RaisePropertyChanged("DruhPojisteni")
        End Set
    End Property
    
    ''' <summary>
    ''' Like RodinaSpecified, this flag is ignored as an element and matched to DruhPojisteni by
    ''' name.
    ''' </summary>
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
    
    ''' <summary>
    ''' StavPoukazu and StavSchvalovani have no Specified flags, so both elements appear in every
    ''' serialized instance.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property StavPoukazu() As ulozeni_stav_elektronickeho_poukazu
        Get
            Return Me.stavPoukazuField
        End Get
        Set
            Me.stavPoukazuField = value
            Me.RaisePropertyChanged("StavPoukazu")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
    Public Property StavSchvalovani() As ulozeni_stav_schvalovani_poukazu
        Get
            Return Me.stavSchvalovaniField
        End Get
        Set
            Me.stavSchvalovaniField = value
            Me.RaisePropertyChanged("StavSchvalovani")
        End Set
    End Property
    
    ''' <summary>
    ''' VB backs this event with a hidden delegate field named PropertyChangedEvent, which
    ''' RaisePropertyChanged reads directly.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Every setter calls this method after storing its field, so a handler that reads the property
    ''' already sees the new value. There is no comparison with the old value, so assigning an
    ''' unchanged value still notifies. The method is Protected so that derived classes' setters can
    ''' reuse it.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' Copying the delegate into a local makes the null check and the call use the same
        ' invocation list, even if a handler is removed elsewhere between the two steps.
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        ' With no subscribers, nothing happens, so the setters work without any listener attached.
        If (Not (propertyChanged) Is Nothing) Then
            ' Handlers run synchronously on the setter's thread. If a handler throws, the
            ' exception leaves the setter after the field has already changed. The name string
            ' must match the property name exactly for bindings to react.
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Partial Public Class ulozeni_pacient_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' This class's elements take Order 0 to 9. Notifikace, Hmotnost and Pohlavi are value types
    ''' with Specified flags; the strings and Totoznost are simply omitted while they are Nothing.
    ''' </summary>
    Private totoznostField As totoznost_type
    
    Private cpField As String
    
    Private zpField As String
    
    Private telefonField As String
    
    Private emailField As String
    
    Private notifikaceField As notifikace
    
    Private notifikaceFieldSpecified As Boolean
    
    Private vezniceField As String
    
    Private hmotnostField As Decimal
    
    Private hmotnostFieldSpecified As Boolean
    
    Private pohlaviField As pohlavi
    
    Private pohlaviFieldSpecified As Boolean
    
    Private kontaktniAdresaField As String
    
    ''' <summary>
    ''' The Namespace argument puts this one element in a different XML namespace from its siblings.
    ''' On read, an element with this name in the sibling namespace is not matched, so Totoznost
    ''' stays Nothing.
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
    Public Property CP() As String
        Get
            Return Me.cpField
        End Get
        Set
            Me.cpField = value
            Me.RaisePropertyChanged("CP")
        End Set
    End Property
    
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
    
    ''' <summary>
    ''' The notifikace enum value is written only while NotifikaceSpecified is True. Its name-based
    ''' pairing breaks if either property is renamed.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Notifikace() As notifikace
        Get
            Return Me.notifikaceField
        End Get
        Set
            Me.notifikaceField = value
            Me.RaisePropertyChanged("Notifikace")
        End Set
    End Property
    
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
    
    ''' <summary>
    ''' Decimal is written in invariant form, so 72.5 becomes "72.5" whatever the machine's culture.
    ''' With HmotnostSpecified False, even that value is not written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Hmotnost() As Decimal
        Get
            Return Me.hmotnostField
        End Get
        Set
            Me.hmotnostField = value
            Me.RaisePropertyChanged("Hmotnost")
        End Set
    End Property
    
    ''' <summary>
    ''' On read, this flag becomes True only when the Hmotnost element is present. This lets a
    ''' caller tell an absent weight from an explicit 0.
    ''' </summary>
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
    
    ''' <summary>
    ''' Pohlavi follows the same rule: the pohlavi value appears in the XML only while
    ''' PohlaviSpecified is True.
    ''' </summary>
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property KontaktniAdresa() As String
        Get
            Return Me.kontaktniAdresaField
        End Get
        Set
            Me.kontaktniAdresaField = value
            Me.RaisePropertyChanged("KontaktniAdresa")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Partial Public Class ulozeni_predepisujici_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' All eight members of this class are strings, so none needs a Specified flag. Each element is
    ''' omitted while its value is Nothing and is written in Order 0 to 7.
    ''' </summary>
    Private uzivatelField As String
    
    Private oddeleniField As String
    
    Private iCZField As String
    
    Private iCPField As String
    
    Private pZSField As String
    
    Private telefonField As String
    
    Private emailField As String
    
    Private odbornostField As String
    
    ''' <summary>
    ''' This Uzivatel is a plain string, unlike the identifikovana_osoba_type property with the same
    ''' name in nacteni_revize_type. The two are independent members of unrelated classes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Uzivatel() As String
        Get
            Return Me.uzivatelField
        End Get
        Set
            Me.uzivatelField = value
            Me.RaisePropertyChanged("Uzivatel")
        End Set
    End Property
    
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
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_revize_type))>  _
Partial Public Class ulozeni_revize_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The XmlInclude on this class lets zalozeni_predpisu_epo_doklad_dotaz_type.Revize hold a
    ''' nacteni_revize_type. The serializer then writes an xsi:type attribute and emits the derived
    ''' class's elements after this class's Order 0 to 5.
    ''' </summary>
    Private specifikacePozadavkuField As String
    
    Private zduvodneniField As String
    
    Private zadankaPZSField As Integer
    
    Private zadankaPZSFieldSpecified As Boolean
    
    Private datumSignalniKodField As Date
    
    Private datumSignalniKodFieldSpecified As Boolean
    
    Private datumPodaniField As Date
    
    Private datumPodaniFieldSpecified As Boolean
    
    Private evidencniCisloZPField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property SpecifikacePozadavku() As String
        Get
            Return Me.specifikacePozadavkuField
        End Get
        Set
            Me.specifikacePozadavkuField = value
            Me.RaisePropertyChanged("SpecifikacePozadavku")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Zduvodneni() As String
        Get
            Return Me.zduvodneniField
        End Get
        Set
            Me.zduvodneniField = value
            Me.RaisePropertyChanged("Zduvodneni")
        End Set
    End Property
    
    ''' <summary>
    ''' Integer 0 and an absent element differ only through ZadankaPZSSpecified. Setting ZadankaPZS
    ''' to 0 with the flag True writes a 0 element; with the flag False, nothing is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ZadankaPZS() As Integer
        Get
            Return Me.zadankaPZSField
        End Get
        Set
            Me.zadankaPZSField = value
            Me.RaisePropertyChanged("ZadankaPZS")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ZadankaPZSSpecified() As Boolean
        Get
            Return Me.zadankaPZSFieldSpecified
        End Get
        Set
            Me.zadankaPZSFieldSpecified = value
            Me.RaisePropertyChanged("ZadankaPZSSpecified")
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same date-only mapping as DatumVystaveni, but this date is optional: it is written
    ''' only while DatumSignalniKodSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date",  _
    Order:=3)>  _
    Public Property DatumSignalniKod() As Date
        Get
            Return Me.datumSignalniKodField
        End Get
        Set
            Me.datumSignalniKodField = value
            Me.RaisePropertyChanged("DatumSignalniKod")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumSignalniKodSpecified() As Boolean
        Get
            Return Me.datumSignalniKodFieldSpecified
        End Get
        Set
            Me.datumSignalniKodFieldSpecified = value
            Me.RaisePropertyChanged("DatumSignalniKodSpecified")
        End Set
    End Property
    
    ''' <summary>
    ''' DatumPodani is optional and date-only as well, and it is gated by DatumPodaniSpecified.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date",  _
    Order:=4)>  _
    Public Property DatumPodani() As Date
        Get
            Return Me.datumPodaniField
        End Get
        Set
            Me.datumPodaniField = value
            Me.RaisePropertyChanged("DatumPodani")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumPodaniSpecified() As Boolean
        Get
            Return Me.datumPodaniFieldSpecified
        End Get
        Set
            Me.datumPodaniFieldSpecified = value
            Me.RaisePropertyChanged("DatumPodaniSpecified")
        End Set
    End Property
    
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
    
    ''' <summary>
    ''' This is the event that nacteni_revize_type also raises, through the inherited helper below.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Partial Public Class nacteni_revize_type
    Inherits ulozeni_revize_type
    
    ''' <summary>
    ''' The Order values restart at 0 here because they count within this class only. XmlSerializer
    ''' writes the base class's elements first, then these 11 elements. The class declares no event
    ''' or helper of its own, so its setters call the base's protected RaisePropertyChanged, and
    ''' subscribers to the base event receive these property names too.
    ''' </summary>
    Private pozadovanaUhradaField As Decimal
    
    Private pozadovanaUhradaFieldSpecified As Boolean
    
    Private stanoviskoField As String
    
    Private zadankaZPField As Integer
    
    Private zadankaZPFieldSpecified As Boolean
    
    Private vydejnaICZField As String
    
    Private datumPredbezneSchvaleniField As Date
    
    Private datumPredbezneSchvaleniFieldSpecified As Boolean
    
    Private datumOmezeniField As Date
    
    Private datumOmezeniFieldSpecified As Boolean
    
    Private datumVyjadreniZPField As Date
    
    Private datumVyjadreniZPFieldSpecified As Boolean
    
    Private zpField As String
    
    Private uzivatelField As identifikovana_osoba_type
    
    Private telefonField As String
    
    Private zdravotniPojistovnaKontaktEmailField As String
    
    ''' <summary>
    ''' The Decimal value is written invariantly and only while PozadovanaUhradaSpecified is True,
    ''' so an unflagged 0 is never written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadovanaUhrada() As Decimal
        Get
            Return Me.pozadovanaUhradaField
        End Get
        Set
            Me.pozadovanaUhradaField = value
            Me.RaisePropertyChanged("PozadovanaUhrada")
        End Set
    End Property
    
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Stanovisko() As String
        Get
            Return Me.stanoviskoField
        End Get
        Set
            Me.stanoviskoField = value
            Me.RaisePropertyChanged("Stanovisko")
        End Set
    End Property
    
    ''' <summary>
    ''' Like ZadankaPZS in the base class, a 0 here is written only when ZadankaZPSpecified marks it
    ''' as present.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ZadankaZP() As Integer
        Get
            Return Me.zadankaZPField
        End Get
        Set
            Me.zadankaZPField = value
            Me.RaisePropertyChanged("ZadankaZP")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ZadankaZPSpecified() As Boolean
        Get
            Return Me.zadankaZPFieldSpecified
        End Get
        Set
            Me.zadankaZPFieldSpecified = value
            Me.RaisePropertyChanged("ZadankaZPSpecified")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property VydejnaICZ() As String
        Get
            Return Me.vydejnaICZField
        End Get
        Set
            Me.vydejnaICZField = value
            Me.RaisePropertyChanged("VydejnaICZ")
        End Set
    End Property
    
    ''' <summary>
    ''' The three optional dates from here on each use date-only mapping and each have their own
    ''' Specified flag. Any combination of them can therefore be present.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date",  _
    Order:=4)>  _
    Public Property DatumPredbezneSchvaleni() As Date
        Get
            Return Me.datumPredbezneSchvaleniField
        End Get
        Set
            Me.datumPredbezneSchvaleniField = value
            Me.RaisePropertyChanged("DatumPredbezneSchvaleni")
        End Set
    End Property
    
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
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date",  _
    Order:=5)>  _
    Public Property DatumOmezeni() As Date
        Get
            Return Me.datumOmezeniField
        End Get
        Set
            Me.datumOmezeniField = value
            Me.RaisePropertyChanged("DatumOmezeni")
        End Set
    End Property
    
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
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date",  _
    Order:=6)>  _
    Public Property DatumVyjadreniZP() As Date
        Get
            Return Me.datumVyjadreniZPField
        End Get
        Set
            Me.datumVyjadreniZPField = value
            Me.RaisePropertyChanged("DatumVyjadreniZP")
        End Set
    End Property
    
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
    
    ''' <summary>
    ''' This ZP is independent of ulozeni_pacient_type.ZP; setting one has no effect on the other.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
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
    ''' Like Totoznost in ulozeni_pacient_type, this element lives in a separate XML namespace from
    ''' its siblings and holds a structured identifikovana_osoba_type rather than a string.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=8)>  _
    Public Property Uzivatel() As identifikovana_osoba_type
        Get
            Return Me.uzivatelField
        End Get
        Set
            Me.uzivatelField = value
            Me.RaisePropertyChanged("Uzivatel")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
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
    ''' This is the last element of the derived class, written after every base element; it is
    ''' omitted while it is Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property ZdravotniPojistovnaKontaktEmail() As String
        Get
            Return Me.zdravotniPojistovnaKontaktEmailField
        End Get
        Set
            Me.zdravotniPojistovnaKontaktEmailField = value
            Me.RaisePropertyChanged("ZdravotniPojistovnaKontaktEmail")
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Partial Public Class ulozeni_poukaz_foniatricka_epo_type
    Inherits ulozeni_poukaz_epo_type
    
    ''' <summary>
    ''' This class adds a single element, written after all elements of ulozeni_poukaz_epo_type. Its
    ''' setter calls the inherited RaisePropertyChanged.
    ''' </summary>
    Private indikacniSkupinaField As String
    
    ''' <summary>
    ''' Order 0 counts only within this class, so a later member added here must take Order 1 and
    ''' upward.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property IndikacniSkupina() As String
        Get
            Return Me.indikacniSkupinaField
        End Get
        Set
            Me.indikacniSkupinaField = value
            Me.RaisePropertyChanged("IndikacniSkupina")
        End Set
    End Property
End Class

End Namespace
