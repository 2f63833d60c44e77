' Defines the XML-serializable object model for a request carrying an Icpe, arrays of
' TypPodaniNpType and DruhDavkyNpType values and a StrankovaniType, along with the
' PripadAbstractNpType and LekarType shapes. XmlSerializer turns each class into an element
' sequence ordered by the Order values and named in the namespace of that class's XmlType. As a
' result, one message mixes types from three urn namespaces. Every class notifies
' INotifyPropertyChanged listeners on each property set. The two request classes do this through
' RaisePropertyChanged inherited from their abstract bases, while the other classes declare their
' own event and raiser.
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler
Imports System.ComponentModel

Namespace NpVratPodani
  ''' <summary>
  ''' Request body whose only own element is PozadavekData; it relies on
  ''' IkreDpnPozadavekAbstractType for RaisePropertyChanged.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
  Public Class IkreNpVratPodaniDleIcpeType
      Inherits MelvoVan.NpVratPodani.IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkreNpVratPodaniDleIcpeDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekData() As IkreNpVratPodaniDleIcpeDataType
      Get
        Return Me.pozadavekDataField
      End Get
      Set
        Me.pozadavekDataField = value
        Me.RaisePropertyChanged("PozadavekData")
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Request data: Icpe first, then the two repeated lists, then the optional Strankovani block, in
  ''' that fixed element order.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
  Public Class IkreNpVratPodaniDleIcpeDataType
      Inherits MelvoVan.NpVratPodani.IkrPozadavekDataAbstractType

    Private icpeField As String

    Private typPodaniField() As MelvoVan.NpVratPodani.TypPodaniNpType

    Private druhDavkyNpField() As MelvoVan.NpVratPodani.DruhDavkyNpType

    Private strankovaniField As MelvoVan.NpVratPodani.StrankovaniType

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
    ''' Naming the element on an array property makes each item its own TypPodani element with no
    ''' wrapping element. For example, two values produce two consecutive TypPodani elements between
    ''' Icpe and DruhDavkyNp, while Nothing or an empty array produces none. On read, the items
    ''' found are collected back into an array.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("TypPodani", Order:=1)>  _
    Public Property TypPodani() As MelvoVan.NpVratPodani.TypPodaniNpType()
      Get
        Return Me.typPodaniField
      End Get
      Set
        Me.typPodaniField = value
        Me.RaisePropertyChanged("TypPodani")
      End Set
    End Property

    ''' <summary>
    ''' Same repeated-element layout as TypPodani: each array item becomes one DruhDavkyNp element
    ''' placed after all TypPodani elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DruhDavkyNp", Order:=2)>  _
    Public Property DruhDavkyNp() As MelvoVan.NpVratPodani.DruhDavkyNpType()
      Get
        Return Me.druhDavkyNpField
      End Get
      Set
        Me.druhDavkyNpField = value
        Me.RaisePropertyChanged("DruhDavkyNp")
      End Set
    End Property

    ''' <summary>
    ''' When left as Nothing, the whole Strankovani element is left out of the request.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Strankovani() As MelvoVan.NpVratPodani.StrankovaniType
      Get
        Return Me.strankovaniField
      End Get
      Set
        Me.strankovaniField = value
        Me.RaisePropertyChanged("Strankovani")
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Shared message type from the IkrMessageTypes namespace, holding Start, Pocet and an optional
  ''' Trideni. It declares its own PropertyChanged event because it has no base class.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
  Public Class StrankovaniType
      Implements System.ComponentModel.INotifyPropertyChanged

    Private startField As String

    Private pocetField As String

    Private trideniField As MelvoVan.NpVratPodani.TrideniType

    ''' <summary>
    ''' Kept as String because XmlSerializer maps the nonNegativeInteger schema type to string, so
    ''' callers supply the number as decimal text such as "20" rather than as an Integer.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>  _
    Public Property Start() As String
      Get
        Return Me.startField
      End Get
      Set
        Me.startField = value
        Me.RaisePropertyChanged("Start")
      End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=1)>  _
    Public Property Pocet() As String
      Get
        Return Me.pocetField
      End Get
      Set
        Me.pocetField = value
        Me.RaisePropertyChanged("Pocet")
      End Set
    End Property

    ''' <summary>
    ''' Nested sorting block written after Start and Pocet; Nothing leaves the element out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Trideni() As MelvoVan.NpVratPodani.TrideniType
      Get
        Return Me.trideniField
      End Get
      Set
        Me.trideniField = value
        Me.RaisePropertyChanged("Trideni")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters can call this
    ''' unconditionally; being Protected, only this class or a subclass can raise the event.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  ''' <summary>
  ''' Two-element block: Atribut names what to order by as free text, and Vzestupne is a flag.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
  Public Class TrideniType
      Implements System.ComponentModel.INotifyPropertyChanged

    Private atributField As String

    ''' <summary>
    ''' Boolean is a value type, so the element is always written; an instance whose Vzestupne was
    ''' never set serializes as false.
    ''' </summary>
    Private vzestupneField As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Atribut() As String
      Get
        Return Me.atributField
      End Get
      Set
        Me.atributField = value
        Me.RaisePropertyChanged("Atribut")
      End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Vzestupne() As Boolean
      Get
        Return Me.vzestupneField
      End Get
      Set
        Me.vzestupneField = value
        Me.RaisePropertyChanged("Vzestupne")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  ''' <summary>
  ''' XmlInclude registers PripadRpdpType and PripadRpopType with the serializer, so instances of
  ''' those types held where this type is declared are written with an xsi:type and read back as the
  ''' same type. The class is not MustInherit, so plain instances serialize too.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(PripadRpdpType)),  _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(PripadRpopType)),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
  Public Class PripadAbstractNpType
      Implements System.ComponentModel.INotifyPropertyChanged

    Private kodOsszField As String

    Private cisloRozhodnutiField As String

    ''' <summary>
    ''' Refers to LekarType from the IkrMessageTypes namespace, so this element's content is written
    ''' in that namespace rather than IkreNpMessages.
    ''' </summary>
    Private lekarVystavilField As LekarType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property KodOssz() As String
      Get
        Return Me.kodOsszField
      End Get
      Set
        Me.kodOsszField = value
        Me.RaisePropertyChanged("KodOssz")
      End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CisloRozhodnuti() As String
      Get
        Return Me.cisloRozhodnutiField
      End Get
      Set
        Me.cisloRozhodnutiField = value
        Me.RaisePropertyChanged("CisloRozhodnuti")
      End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property LekarVystavil() As LekarType
      Get
        Return Me.lekarVystavilField
      End Get
      Set
        Me.lekarVystavilField = value
        Me.RaisePropertyChanged("LekarVystavil")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  ''' <summary>
  ''' Five string elements written in the fixed order NazevPzs, IcoPzs, IczPzs, Icpe, JmenoLekare;
  ''' any element left as Nothing is left out of the output.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
  Public Class LekarType
      Implements System.ComponentModel.INotifyPropertyChanged

    Private nazevPzsField As String

    Private icoPzsField As String

    Private iczPzsField As String

    Private icpeField As String

    Private jmenoLekareField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property NazevPzs() As String
      Get
        Return Me.nazevPzsField
      End Get
      Set
        Me.nazevPzsField = value
        Me.RaisePropertyChanged("NazevPzs")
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
    Public Property Icpe() As String
      Get
        Return Me.icpeField
      End Get
      Set
        Me.icpeField = value
        Me.RaisePropertyChanged("Icpe")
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

    ''' <summary>
    ''' Declared per class rather than inherited, since LekarType, like StrankovaniType and
    ''' TrideniType, has no base supplying RaisePropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

End Namespace
