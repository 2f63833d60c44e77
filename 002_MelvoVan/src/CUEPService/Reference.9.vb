' Defines plain data classes that XmlSerializer maps to and from XML elements, with each Order
' value fixing where an element appears inside its parent. ulozeni_poukaz_epo_type holds a flat
' list of ZPL items and names its subtypes through XmlInclude, so an instance of a subtype is
' written with an xsi:type marker and read back as that subtype; ZPL items can be the
' nacteni_poukaz_zdrav_prostredek_epo_type subtype in the same way. Optional value-typed members
' are paired with XmlIgnore'd *Specified flags that decide whether their element is written at
' all. Every setter stores its value and then calls RaisePropertyChanged, and subclasses reuse the
' event of the class they inherit from. ulozeni_dokladu_doklad_odpoved_type and
' ulozeni_zp_odpoved_type form a separate two-level shape: a document id plus a list of
' ID_ZP_Zdroj/ID_ZP pairs.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace CUEPService

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ulozeni_poukaz_lecebna_epo_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ulozeni_poukaz_opticka_epo_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ulozeni_poukaz_foniatricka_epo_type))>  _
    Partial Public Class ulozeni_poukaz_epo_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing array for ZPL. It stays Nothing until a caller or the deserializer assigns it.
        ''' Because ulozeni_poukaz_zdrav_prostredek_epo_type declares
        ''' nacteni_poukaz_zdrav_prostredek_epo_type through XmlInclude, an entry may be that
        ''' subtype and will round-trip with its extra members.
        ''' </summary>
        Private zPLField() As ulozeni_poukaz_zdrav_prostredek_epo_type

        ''' <summary>
        ''' XmlElement on an array gives repeated ZPL elements directly under the parent, with no
        ''' wrapping element. Three items produce three sibling ZPL elements. A Nothing array writes
        ''' no ZPL elements at all. On reading, the serializer builds a new array from the elements
        ''' it finds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ZPL", Order:=0)>  _
        Public Property ZPL() As ulozeni_poukaz_zdrav_prostredek_epo_type()
            Get
                Return Me.zPLField
            End Get
            Set
                ' The array is stored by reference. Replacing an element inside it, or editing an
                ' item's properties, does not raise ZPL here; only assigning a whole new array
                ' does.
                Me.zPLField = value
                ' Raised on every assignment, even when the same array is assigned again, so
                ' listeners must tolerate repeated notifications.
                Me.RaisePropertyChanged("ZPL")
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly. The lecebna and opticka subclasses have no event of
        ''' their own and notify through this one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The handler is copied to a local first. If another thread removes the last handler
            ' between the check and the call, the local still holds the old delegate, so the call
            ' cannot hit Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing and the notification is skipped silently.
            ' Setters therefore cost only the assignment when nobody listens.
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
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_poukaz_zdrav_prostredek_epo_type))>  _
    Partial Public Class ulozeni_poukaz_zdrav_prostredek_epo_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Fields of one ZPL item. Its members are written in Order 0 to 7, and the XmlInclude of
        ''' nacteni_poukaz_zdrav_prostredek_epo_type lets that subtype appear wherever this type is
        ''' expected.
        ''' </summary>
        Private kodField As String

        Private nazevField As String

        Private skupinaField As String

        ''' <summary>
        ''' Mnozstvi is a Decimal with no Specified flag. The element is therefore written on every
        ''' serialization, and an unset value goes out as 0.
        ''' </summary>
        Private mnozstviField As Decimal

        Private mjField As String

        Private uhradaField As uhrada_type

        ''' <summary>
        ''' Nezamenovat is paired with nezamenovatFieldSpecified. The Boolean alone cannot tell
        ''' False apart from absent, so the flag carries that difference.
        ''' </summary>
        Private nezamenovatField As Boolean

        Private nezamenovatFieldSpecified As Boolean

        ''' <summary>
        ''' Long with no Specified flag, so it is always written, as 0 if never set.
        ''' ulozeni_zp_odpoved_type carries a member with the same name and type.
        ''' </summary>
        Private iD_ZP_ZdrojField As Long

        ''' <summary>
        ''' Order values fix the element sequence that both writing and reading expect. Renumbering
        ''' or inserting a member changes the XML shape, and documents in the old sequence may then
        ''' fail to deserialize as expected.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                ' A Nothing string makes XmlSerializer omit the Kod element entirely, which is why
                ' string members need no Specified flag.
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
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
        Public Property Skupina() As String
            Get
                Return Me.skupinaField
            End Get
            Set
                Me.skupinaField = value
                Me.RaisePropertyChanged("Skupina")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        ''' Uhrada is written in the sixth position. Its own XML shape comes from uhrada_type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Uhrada() As uhrada_type
            Get
                Return Me.uhradaField
            End Get
            Set
                Me.uhradaField = value
                Me.RaisePropertyChanged("Uhrada")
            End Set
        End Property

        ''' <summary>
        ''' Written only when NezamenovatSpecified is True. Nezamenovat=False with Specified=True
        ''' writes the element with the value false, while Specified=False writes no element even if
        ''' Nezamenovat is True. Setting this property does not touch the flag, so callers must set
        ''' both.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Nezamenovat() As Boolean
            Get
                Return Me.nezamenovatField
            End Get
            Set
                Me.nezamenovatField = value
                Me.RaisePropertyChanged("Nezamenovat")
            End Set
        End Property

        ''' <summary>
        ''' By XmlSerializer convention, a Boolean named &lt;Member&gt;Specified controls whether
        ''' the element for &lt;Member&gt; is written. On reading, the serializer sets it to True
        ''' when the element is present. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NezamenovatSpecified() As Boolean
            Get
                Return Me.nezamenovatFieldSpecified
            End Get
            Set
                Me.nezamenovatFieldSpecified = value
                Me.RaisePropertyChanged("NezamenovatSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Order 7 makes this the last element of the base item. Subtype members are written after
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property ID_ZP_Zdroj() As Long
            Get
                Return Me.iD_ZP_ZdrojField
            End Get
            Set
                Me.iD_ZP_ZdrojField = value
                Me.RaisePropertyChanged("ID_ZP_Zdroj")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each root class keeps its own copy of this method and event. A notification raised on
        ''' one object never reaches listeners of another object, even if the two are linked through
        ''' a property.
        ''' </summary>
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
    Partial Public Class nacteni_poukaz_zdrav_prostredek_epo_type
        Inherits ulozeni_poukaz_zdrav_prostredek_epo_type

        ''' <summary>
        ''' Subtype of a ZPL item that adds two members. On writing, the eight base elements come
        ''' first and these two follow.
        ''' </summary>
        Private iD_ZPField As String

        Private zamenaZdravotniPojistovnaField As zamena_zp_nacteni_type

        ''' <summary>
        ''' Order restarts at 0 because XmlSerializer applies Order per declaring class. ID_ZP is
        ''' written after the base ID_ZP_Zdroj, not before Kod.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_ZP() As String
            Get
                Return Me.iD_ZPField
            End Get
            Set
                Me.iD_ZPField = value
                ' Uses the inherited Protected RaisePropertyChanged, so subscribers attached to
                ' the base event receive this name too.
                Me.RaisePropertyChanged("ID_ZP")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ZamenaZdravotniPojistovna() As zamena_zp_nacteni_type
            Get
                ' Nothing omits the ZamenaZdravotniPojistovna element. Its contents follow
                ' zamena_zp_nacteni_type.
                Return Me.zamenaZdravotniPojistovnaField
            End Get
            Set
                Me.zamenaZdravotniPojistovnaField = value
                Me.RaisePropertyChanged("ZamenaZdravotniPojistovna")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class ulozeni_poukaz_lecebna_epo_type
        Inherits ulozeni_poukaz_epo_type

        ''' <summary>
        ''' Subtype of ulozeni_poukaz_epo_type. The inherited ZPL elements are written first, then
        ''' these members in Order 0 to 4. When the declared type is the base, an xsi:type attribute
        ''' on the element names this class.
        ''' </summary>
        Private stupenInkontinenceField As String

        ''' <summary>
        ''' Docasna has a Specified flag, so it is written only when DocasnaSpecified is True,
        ''' whatever value it holds.
        ''' </summary>
        Private docasnaField As lecebna_pomucka_docasna

        Private docasnaFieldSpecified As Boolean

        ''' <summary>
        ''' Example: DocasnaPocetMesicu=6 with DocasnaPocetMesicuSpecified=False writes no element.
        ''' Setting the flag to True writes the element with the value 6. Reading XML without this
        ''' element leaves the value at 0 and the flag False.
        ''' </summary>
        Private docasnaPocetMesicuField As Decimal

        Private docasnaPocetMesicuFieldSpecified As Boolean

        ''' <summary>
        ''' VlastnikZP follows the same pairing as Nezamenovat, so an omitted element and an
        ''' explicit false stay distinguishable.
        ''' </summary>
        Private vlastnikZPField As Boolean

        Private vlastnikZPFieldSpecified As Boolean

        Private iCPDelegujicihoOLField As String

        ''' <summary>
        ''' A string without a flag: present when non-Nothing, omitted when Nothing. An empty string
        ''' still writes an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property StupenInkontinence() As String
            Get
                Return Me.stupenInkontinenceField
            End Get
            Set
                Me.stupenInkontinenceField = value
                Me.RaisePropertyChanged("StupenInkontinence")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Docasna() As lecebna_pomucka_docasna
            Get
                Return Me.docasnaField
            End Get
            Set
                Me.docasnaField = value
                Me.RaisePropertyChanged("Docasna")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocasnaSpecified() As Boolean
            Get
                Return Me.docasnaFieldSpecified
            End Get
            Set
                Me.docasnaFieldSpecified = value
                Me.RaisePropertyChanged("DocasnaSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property DocasnaPocetMesicu() As Decimal
            Get
                Return Me.docasnaPocetMesicuField
            End Get
            Set
                Me.docasnaPocetMesicuField = value
                Me.RaisePropertyChanged("DocasnaPocetMesicu")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocasnaPocetMesicuSpecified() As Boolean
            Get
                Return Me.docasnaPocetMesicuFieldSpecified
            End Get
            Set
                Me.docasnaPocetMesicuFieldSpecified = value
                Me.RaisePropertyChanged("DocasnaPocetMesicuSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property VlastnikZP() As Boolean
            Get
                Return Me.vlastnikZPField
            End Get
            Set
                Me.vlastnikZPField = value
                Me.RaisePropertyChanged("VlastnikZP")
            End Set
        End Property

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

        ''' <summary>
        ''' Last element of this subtype, optional in the same way as StupenInkontinence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ICPDelegujicihoOL() As String
            Get
                Return Me.iCPDelegujicihoOLField
            End Get
            Set
                Me.iCPDelegujicihoOLField = value
                Me.RaisePropertyChanged("ICPDelegujicihoOL")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class ulozeni_poukaz_opticka_epo_type
        Inherits ulozeni_poukaz_epo_type

        ''' <summary>
        ''' Subtype of ulozeni_poukaz_epo_type. After the inherited ZPL elements, these members are
        ''' written in Order 0 to 6. Two of them use Specified flags, two are strings, two are
        ''' nested objects, and one is a wrapped list.
        ''' </summary>
        Private typPomuckyField As String

        ''' <summary>
        ''' Written only when VzdalenostSpecified is True. Reading a document that contains
        ''' Vzdalenost sets the flag automatically.
        ''' </summary>
        Private vzdalenostField As optika_vzdalenost

        Private vzdalenostFieldSpecified As Boolean

        ''' <summary>
        ''' Same Specified pairing as Vzdalenost. If the flag is left False, whatever BifokalniTyp
        ''' holds is dropped on writing.
        ''' </summary>
        Private bifokalniTypField As optika_bifokalni_typ

        Private bifokalniTypFieldSpecified As Boolean

        Private absorpcniVrstvaField As String

        ''' <summary>
        ''' PraveOko and LeveOko are separate references to ulozeni_oko_type. A Nothing reference
        ''' omits that element, and each instance notifies its own listeners, not this object's.
        ''' </summary>
        Private praveOkoField As ulozeni_oko_type

        Private leveOkoField As ulozeni_oko_type

        ''' <summary>
        ''' Backing array for ProvedeniSkel, written through a wrapper element rather than as flat
        ''' siblings like ZPL.
        ''' </summary>
        Private provedeniSkelField() As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property TypPomucky() As String
            Get
                Return Me.typPomuckyField
            End Get
            Set
                Me.typPomuckyField = value
                Me.RaisePropertyChanged("TypPomucky")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Vzdalenost() As optika_vzdalenost
            Get
                Return Me.vzdalenostField
            End Get
            Set
                Me.vzdalenostField = value
                Me.RaisePropertyChanged("Vzdalenost")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VzdalenostSpecified() As Boolean
            Get
                Return Me.vzdalenostFieldSpecified
            End Get
            Set
                Me.vzdalenostFieldSpecified = value
                Me.RaisePropertyChanged("VzdalenostSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BifokalniTyp() As optika_bifokalni_typ
            Get
                Return Me.bifokalniTypField
            End Get
            Set
                Me.bifokalniTypField = value
                Me.RaisePropertyChanged("BifokalniTyp")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BifokalniTypSpecified() As Boolean
            Get
                Return Me.bifokalniTypFieldSpecified
            End Get
            Set
                Me.bifokalniTypFieldSpecified = value
                Me.RaisePropertyChanged("BifokalniTypSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property AbsorpcniVrstva() As String
            Get
                Return Me.absorpcniVrstvaField
            End Get
            Set
                Me.absorpcniVrstvaField = value
                Me.RaisePropertyChanged("AbsorpcniVrstva")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PraveOko() As ulozeni_oko_type
            Get
                Return Me.praveOkoField
            End Get
            Set
                Me.praveOkoField = value
                Me.RaisePropertyChanged("PraveOko")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property LeveOko() As ulozeni_oko_type
            Get
                Return Me.leveOkoField
            End Get
            Set
                Me.leveOkoField = value
                Me.RaisePropertyChanged("LeveOko")
            End Set
        End Property

        ''' <summary>
        ''' XmlArray plus XmlArrayItem gives a ProvedeniSkel wrapper holding one Kod child per
        ''' entry. Two codes produce a wrapper with two Kod elements. IsNullable false means entries
        ''' are never written as xsi:nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=6),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Kod", IsNullable:=false)>  _
        Public Property ProvedeniSkel() As String()
            Get
                Return Me.provedeniSkelField
            End Get
            Set
                ' Stored by reference like ZPL. Changing an entry in place raises no ProvedeniSkel
                ' notification.
                Me.provedeniSkelField = value
                Me.RaisePropertyChanged("ProvedeniSkel")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class ulozeni_oko_type
        Inherits System.Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Every one of the ten values in this class has its own Specified flag. A freshly created
        ''' instance therefore serializes as an element with no children until flags are set.
        ''' </summary>
        Private sferaDioptrieField As Decimal

        Private sferaDioptrieFieldSpecified As Boolean

        Private cylindrDPField As Decimal

        Private cylindrDPFieldSpecified As Boolean

        ''' <summary>
        ''' Integer with a Specified flag. A CylindrOsa of 0 is written only when
        ''' CylindrOsaSpecified is True, so 0 and absent stay distinguishable.
        ''' </summary>
        Private cylindrOsaField As Integer

        Private cylindrOsaFieldSpecified As Boolean

        Private addiceField As Decimal

        Private addiceFieldSpecified As Boolean

        ''' <summary>
        ''' OdchylkaVertikalni and the horizontal counterpart below are typed values, each followed
        ''' by a Decimal that has its own flag. Setting one does not set the other.
        ''' </summary>
        Private odchylkaVertikalniField As optika_ochylka_vertikalni

        Private odchylkaVertikalniFieldSpecified As Boolean

        Private odchylkaVertikalniPrismaField As Decimal

        Private odchylkaVertikalniPrismaFieldSpecified As Boolean

        Private odchylkaHorizontalniField As optika_ochylka_horizontalni

        Private odchylkaHorizontalniFieldSpecified As Boolean

        Private odchylkaHorizontalniPrismaField As Decimal

        Private odchylkaHorizontalniPrismaFieldSpecified As Boolean

        Private prismaDPField As Decimal

        Private prismaDPFieldSpecified As Boolean

        Private prismaBasisField As Integer

        Private prismaBasisFieldSpecified As Boolean

        ''' <summary>
        ''' Order 0 to 9 fixes the child sequence. Reordering the properties in source has no
        ''' effect; only changing the Order values does.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SferaDioptrie() As Decimal
            Get
                Return Me.sferaDioptrieField
            End Get
            Set
                ' Assigning a value leaves SferaDioptrieSpecified unchanged. Code that fills this
                ' object must set the flag as well, or the value is silently left out of the XML.
                Me.sferaDioptrieField = value
                Me.RaisePropertyChanged("SferaDioptrie")
            End Set
        End Property

        ''' <summary>
        ''' Flag setters also raise PropertyChanged, with the flag's own name such as
        ''' SferaDioptrieSpecified. Listeners can therefore see whether an element will be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SferaDioptrieSpecified() As Boolean
            Get
                Return Me.sferaDioptrieFieldSpecified
            End Get
            Set
                Me.sferaDioptrieFieldSpecified = value
                Me.RaisePropertyChanged("SferaDioptrieSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CylindrDP() As Decimal
            Get
                Return Me.cylindrDPField
            End Get
            Set
                Me.cylindrDPField = value
                Me.RaisePropertyChanged("CylindrDP")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CylindrDPSpecified() As Boolean
            Get
                Return Me.cylindrDPFieldSpecified
            End Get
            Set
                Me.cylindrDPFieldSpecified = value
                Me.RaisePropertyChanged("CylindrDPSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CylindrOsa() As Integer
            Get
                Return Me.cylindrOsaField
            End Get
            Set
                Me.cylindrOsaField = value
                Me.RaisePropertyChanged("CylindrOsa")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CylindrOsaSpecified() As Boolean
            Get
                Return Me.cylindrOsaFieldSpecified
            End Get
            Set
                Me.cylindrOsaFieldSpecified = value
                Me.RaisePropertyChanged("CylindrOsaSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Addice() As Decimal
            Get
                Return Me.addiceField
            End Get
            Set
                Me.addiceField = value
                Me.RaisePropertyChanged("Addice")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AddiceSpecified() As Boolean
            Get
                Return Me.addiceFieldSpecified
            End Get
            Set
                Me.addiceFieldSpecified = value
                Me.RaisePropertyChanged("AddiceSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property OdchylkaVertikalni() As optika_ochylka_vertikalni
            Get
                Return Me.odchylkaVertikalniField
            End Get
            Set
                Me.odchylkaVertikalniField = value
                Me.RaisePropertyChanged("OdchylkaVertikalni")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OdchylkaVertikalniSpecified() As Boolean
            Get
                Return Me.odchylkaVertikalniFieldSpecified
            End Get
            Set
                Me.odchylkaVertikalniFieldSpecified = value
                Me.RaisePropertyChanged("OdchylkaVertikalniSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property OdchylkaVertikalniPrisma() As Decimal
            Get
                Return Me.odchylkaVertikalniPrismaField
            End Get
            Set
                Me.odchylkaVertikalniPrismaField = value
                Me.RaisePropertyChanged("OdchylkaVertikalniPrisma")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OdchylkaVertikalniPrismaSpecified() As Boolean
            Get
                Return Me.odchylkaVertikalniPrismaFieldSpecified
            End Get
            Set
                Me.odchylkaVertikalniPrismaFieldSpecified = value
                Me.RaisePropertyChanged("OdchylkaVertikalniPrismaSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property OdchylkaHorizontalni() As optika_ochylka_horizontalni
            Get
                Return Me.odchylkaHorizontalniField
            End Get
            Set
                Me.odchylkaHorizontalniField = value
                Me.RaisePropertyChanged("OdchylkaHorizontalni")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OdchylkaHorizontalniSpecified() As Boolean
            Get
                Return Me.odchylkaHorizontalniFieldSpecified
            End Get
            Set
                Me.odchylkaHorizontalniFieldSpecified = value
                Me.RaisePropertyChanged("OdchylkaHorizontalniSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property OdchylkaHorizontalniPrisma() As Decimal
            Get
                Return Me.odchylkaHorizontalniPrismaField
            End Get
            Set
                Me.odchylkaHorizontalniPrismaField = value
                Me.RaisePropertyChanged("OdchylkaHorizontalniPrisma")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OdchylkaHorizontalniPrismaSpecified() As Boolean
            Get
                Return Me.odchylkaHorizontalniPrismaFieldSpecified
            End Get
            Set
                Me.odchylkaHorizontalniPrismaFieldSpecified = value
                Me.RaisePropertyChanged("OdchylkaHorizontalniPrismaSpecified")
            End Set
        End Property

        ''' <summary>
        ''' PrismaDP and PrismaBasis are a further Decimal and Integer pair, optional in the same
        ''' way as the values above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property PrismaDP() As Decimal
            Get
                Return Me.prismaDPField
            End Get
            Set
                Me.prismaDPField = value
                Me.RaisePropertyChanged("PrismaDP")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrismaDPSpecified() As Boolean
            Get
                Return Me.prismaDPFieldSpecified
            End Get
            Set
                Me.prismaDPFieldSpecified = value
                Me.RaisePropertyChanged("PrismaDPSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property PrismaBasis() As Integer
            Get
                Return Me.prismaBasisField
            End Get
            Set
                Me.prismaBasisField = value
                Me.RaisePropertyChanged("PrismaBasis")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrismaBasisSpecified() As Boolean
            Get
                Return Me.prismaBasisFieldSpecified
            End Get
            Set
                Me.prismaBasisFieldSpecified = value
                Me.RaisePropertyChanged("PrismaBasisSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Separate event from the one in ulozeni_poukaz_epo_type, because this class inherits
        ''' directly from System.Object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same copy-then-check pattern as the other classes, so a handler removed on another
        ''' thread cannot cause a call on Nothing.
        ''' </summary>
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
    Partial Public Class ulozeni_zp_odpoved_type
        Inherits System.Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One entry of ulozeni_dokladu_doklad_odpoved_type's ZPL list. Its Long ID_ZP_Zdroj
        ''' matches the member of the same name on a ZPL item, which lets an entry be correlated
        ''' with an item by that value, paired with the string ID_ZP.
        ''' </summary>
        Private iD_ZP_ZdrojField As Long

        Private iD_ZPField As String

        ''' <summary>
        ''' Always written, and 0 when unset, because it has no Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_ZP_Zdroj() As Long
            Get
                Return Me.iD_ZP_ZdrojField
            End Get
            Set
                Me.iD_ZP_ZdrojField = value
                Me.RaisePropertyChanged("ID_ZP_Zdroj")
            End Set
        End Property

        ''' <summary>
        ''' A Nothing ID_ZP omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_ZP() As String
            Get
                Return Me.iD_ZPField
            End Get
            Set
                Me.iD_ZPField = value
                Me.RaisePropertyChanged("ID_ZP")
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
    Partial Public Class ulozeni_dokladu_doklad_odpoved_type
        Inherits System.Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Top-level shape of this pair of classes: an ID_Dokladu string followed by zero or more
        ''' ZPL entries of ulozeni_zp_odpoved_type.
        ''' </summary>
        Private iD_DokladuField As String

        Private zPLField() As ulozeni_zp_odpoved_type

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
        ''' ZPL here is the same element name as in ulozeni_poukaz_epo_type, but with a different
        ''' item type. XmlElement gives repeated ZPL elements without a wrapper, and a Nothing array
        ''' writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ZPL", Order:=1)>  _
        Public Property ZPL() As ulozeni_zp_odpoved_type()
            Get
                Return Me.zPLField
            End Get
            Set
                Me.zPLField = value
                Me.RaisePropertyChanged("ZPL")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raised for ID_Dokladu and ZPL only. Changes inside a ulozeni_zp_odpoved_type entry
        ''' notify that entry's own listeners, not this object's.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
