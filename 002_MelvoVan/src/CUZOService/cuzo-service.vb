' Option Strict Off permits implicit narrowing and late binding here. The file defines the XML
' data classes for a vaccination-record reply. The root class holds the patient identity, an array
' of vaccinating doctors and an array of vaccination entries, alongside shared name, person and
' address classes. XmlSerializer maps each public property to a child element; Order fixes the
' element sequence, and the XmlType and XmlElement namespaces decide whether an element belongs to
' the common or the cuzo namespace. Each setter stores its value and then raises PropertyChanged
' with the property name, so listeners see every assignment, including those the serializer makes
' while filling a fresh object.
Option Strict Off
Option Explicit On

Namespace CUZOService
  
  '''<summary>
  '''Informace o adrese.
  '''</summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
  Public Class adresa_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' All eight address parts are held as strings, so no numeric parsing happens here and any text
    ''' the XML carries is kept verbatim.
    ''' </summary>
    Private nazevUliceField As String
    
    Private cisloPopisneField As String
    
    Private cisloEvidencniField As String
    
    Private cisloOrientacniField As String
    
    Private nazevObceField As String
    
    Private nazevCastiObceField As String
    
    Private nazevOkresuField As String
    
    Private pSCField As String
    
    ''' <summary>
    ''' Order values 0 through 7 pin the element sequence on read and write; once any serialized
    ''' member of a type sets Order, XmlSerializer requires every serialized member to set one, so a
    ''' new property needs its own distinct Order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property NazevUlice() As String
      Get
        Return Me.nazevUliceField
      End Get
      Set
        Me.nazevUliceField = value
        ' Raised after the field is written, so a handler reading NazevUlice already sees the new
        ' value; it fires even when the assigned value equals the old one.
        Me.RaisePropertyChanged("NazevUlice")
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
    Public Property CisloEvidencni() As String
      Get
        Return Me.cisloEvidencniField
      End Get
      Set
        Me.cisloEvidencniField = value
        Me.RaisePropertyChanged("CisloEvidencni")
      End Set
    End Property
    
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
    
    ''' <summary>
    ''' Last element of the address sequence; an element added after it would take Order 8.
    ''' </summary>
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
    ''' One event serves every property; RaiseEvent does nothing when no handler is attached, so
    ''' setters work on objects nobody listens to.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The name string is passed through unchecked, so a misspelled name would notify listeners
    ''' about a property that does not exist.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class
  
  '''<summary>
  '''Identifikace ordinujícího lékaře.
  '''</summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
  Public Class lz_nacteni_ockujici_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private uzivatelField As identifikovana_osoba_type
    
    Private iCZField As String
    
    Private iCPField As String
    
    Private pZSField As lz_identifikovany_poskytovatel_type
    
    Private telefonField As String
    
    Private emailField As String
    
    ''' <summary>
    ''' Plain strings with no validation; a Nothing value means XmlSerializer omits that element on
    ''' write.
    ''' </summary>
    Private odbornostField As String
    
    ''' <summary>
    ''' This element is written in the common namespace even though its parent type sits in the cuzo
    ''' namespace; the class's other members keep cuzo.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
    Public Property Uzivatel() As identifikovana_osoba_type
      Get
        ' Returns the stored object itself, so edits to its members raise PropertyChanged only on
        ' that object, not on this one.
        Return Me.uzivatelField
      End Get
      Set
        Me.uzivatelField = value
        Me.RaisePropertyChanged("Uzivatel")
      End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ICZ() As String
      Get
        Return Me.iCZField
      End Get
      Set
        Me.iCZField = value
        Me.RaisePropertyChanged("ICZ")
      End Set
    End Property
    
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
    
    ''' <summary>
    ''' Nested object in element position 3; assigning Nothing drops the whole PZS element from the
    ''' output.
    ''' </summary>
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
    Public Property Email() As String
      Get
        Return Me.emailField
      End Get
      Set
        Me.emailField = value
        Me.RaisePropertyChanged("Email")
      End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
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
    ''' Separate event per class: a listener attached to a parent object hears nothing when a nested
    ''' object such as Uzivatel changes internally.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class
  
  '''<summary>
  '''Informace o identifikované osobě
  '''</summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
  Public Class identifikovana_osoba_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Kod is written before Jmeno because of their Order values 0 and 1.
    ''' </summary>
    Private kodField As String
    
    Private jmenoField As jmeno_osoby_type
    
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
    Public Property Jmeno() As jmeno_osoby_type
      Get
        ' Hands out the shared name object; changing Prijmeni or Jmena through it notifies
        ' listeners of the name object only, and replacing the whole Jmeno is what raises an event
        ' here.
        Return Me.jmenoField
      End Get
      Set
        Me.jmenoField = value
        Me.RaisePropertyChanged("Jmeno")
      End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class
  
  '''<summary>
  '''Jméno osoby
  '''</summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
  Public Class jmeno_osoby_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Prijmeni is serialized before Jmena; swapping the Order values would change the element
    ''' sequence and break readers that expect this order.
    ''' </summary>
    Private prijmeniField As String
    
    Private jmenaField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Prijmeni() As String
      Get
        Return Me.prijmeniField
      End Get
      Set
        Me.prijmeniField = value
        Me.RaisePropertyChanged("Prijmeni")
      End Set
    End Property
    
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
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class
  
  '''<summary>
  '''Identifikační informace o pacientovi.
  '''</summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
  Public Class lz_totoznost_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private jmenoField As jmeno_osoby_type
    
    ''' <summary>
    ''' DateTime is a value type and cannot be Nothing, so an absent birth date is tracked by the
    ''' Specified flag below, not by the field itself.
    ''' </summary>
    Private datumNarozeniField As DateTime
    
    Private datumNarozeniFieldSpecified As Boolean
    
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
    
    ''' <summary>
    ''' DataType date makes XmlSerializer write only the calendar date in xs:date form, dropping any
    ''' time of day set on the value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumNarozeni() As DateTime
      Get
        Return Me.datumNarozeniField
      End Get
      Set
        Me.datumNarozeniField = value
        Me.RaisePropertyChanged("DatumNarozeni")
      End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML; XmlSerializer reads it to decide whether
    ''' DatumNarozeni is written and sets it True when the element is present on read. Setting
    ''' DatumNarozeni alone leaves this False, and then the date is silently left out.
    ''' </summary>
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
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class
  
  '''<summary>
  '''Nalezená záznamy o očkování.
  '''</summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
  Public Class vypis_provedeneho_ockovani_doklad_odpoved_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Root content of the reply: patient identity first, then the two lists, in Order 0, 1 and 2.
    ''' </summary>
    Private pacientField As lz_totoznost_type
    
    Private ockujiciSeznamField() As lz_nacteni_ockujici_type
    
    Private ockovaniSeznamField() As lz_nacteni_ockovani_doklad_odpoved_type
    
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
    
    ''' <summary>
    ''' Serialized as an OckujiciSeznam wrapper with one Ockujici child per entry; with IsNullable
    ''' false no xsi:nil entries are written, and a Nothing array leaves out the wrapper entirely.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=1),  _
     System.Xml.Serialization.XmlArrayItemAttribute("Ockujici", IsNullable:=false)>  _
    Public Property OckujiciSeznam() As lz_nacteni_ockujici_type()
      Get
        ' Returns the array itself, so replacing an element in place raises no PropertyChanged;
        ' only assigning a new array does.
        Return Me.ockujiciSeznamField
      End Get
      Set
        Me.ockujiciSeznamField = value
        Me.RaisePropertyChanged("OckujiciSeznam")
      End Set
    End Property
    
    ''' <summary>
    ''' Same wrapper pattern as OckujiciSeznam, producing OckovaniSeznam with Ockovani children.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=2),  _
     System.Xml.Serialization.XmlArrayItemAttribute("Ockovani", IsNullable:=false)>  _
    Public Property OckovaniSeznam() As lz_nacteni_ockovani_doklad_odpoved_type()
      Get
        Return Me.ockovaniSeznamField
      End Get
      Set
        Me.ockovaniSeznamField = value
        Me.RaisePropertyChanged("OckovaniSeznam")
      End Set
    End Property
    
    ''' <summary>
    ''' Fires for Pacient and for swapping either list, not for changes inside the listed objects.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class
  
  '''<summary>
  '''Informace o provedém očkování.
  '''</summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
  Public Class lz_nacteni_ockovani_doklad_odpoved_type
    Inherits nacteni_ockovani_doklad_base
    
    ''' <summary>
    ''' XmlSerializer writes base-class members before these, so Order 0 and 1 apply among this
    ''' class's own members and these elements follow the inherited ones.
    ''' </summary>
    Private iD_DokladuField As String
    
    Private kodOckujicihoField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property ID_Dokladu() As String
      Get
        Return Me.iD_DokladuField
      End Get
      Set
        Me.iD_DokladuField = value
        ' This class declares no event or RaisePropertyChanged of its own, so the call goes to the
        ' inherited RaisePropertyChanged, and listeners subscribe through the base type.
        Me.RaisePropertyChanged("ID_Dokladu")
      End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property KodOckujiciho() As String
      Get
        Return Me.kodOckujicihoField
      End Get
      Set
        Me.kodOckujicihoField = value
        ' Stored as free text with no check that it matches any entry in OckujiciSeznam.
        Me.RaisePropertyChanged("KodOckujiciho")
      End Set
    End Property
  End Class
  
End Namespace
