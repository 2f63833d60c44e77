' Maps XML documents onto plain objects for System.Xml.Serialization.XmlSerializer, in two object
' graphs. In the first, IkreDpnVratNotifikaceType's PozadavekData carries an Icpe string and a
' Strankovani block with Start, Pocet and a nested TrideniType. In the second, NotifikaceDpnType
' carries an Items array that can mix four item classes, one of which (ZmenaPrevzetiType) nests a
' LekarType. Graphs are built by assigning child instances to parent properties. Every setter
' stores the value without checks and then reports the property name through RaisePropertyChanged,
' and XmlElement Order values fix the element sequence that is written and expected.
Imports System.Xml.Serialization

Namespace DpnNotifikace
    ''' <summary>
    ''' Top of the first object graph; its own content is the PozadavekData element, and members
    ''' declared in IkreDpnPozadavekAbstractType are serialized along with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1")>
    Public Class IkreDpnVratNotifikaceType
        Inherits DpnNotifikace.IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' Holds Nothing until assigned, and while it is Nothing no PozadavekData element is
        ''' written.
        ''' </summary>
        Private pozadavekDataField As IkrDpnVratNotifikaceVstupDataType

        ''' <summary>
        ''' Order numbers count within one class; XmlSerializer rejects a class where some
        ''' serialized members have an Order and others do not, so any property added here needs its
        ''' own Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekData As IkrDpnVratNotifikaceVstupDataType
            Get
                Return pozadavekDataField
            End Get
            Set(value As IkrDpnVratNotifikaceVstupDataType)
                ' Only replacing the whole object is reported here; later edits inside the
                ' assigned instance raise nothing from this class, since it never subscribes to
                ' the child.
                pozadavekDataField = value
                ' RaisePropertyChanged comes from IkreDpnPozadavekAbstractType; the string must
                ' match the property name exactly for listeners that filter by name.
                RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Payload assigned to IkreDpnVratNotifikaceType.PozadavekData: Icpe is written first, then
    ''' Strankovani, per Order 0 and 1. It shares the XML type namespace of the class above, unlike
    ''' every class after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1")>
    Public Class IkrDpnVratNotifikaceVstupDataType
        Inherits DpnNotifikace.IkrPozadavekDataAbstractType

        Private icpeField As String

        Private strankovaniField As DpnNotifikace.StrankovaniType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Icpe As String
            Get
                Return icpeField
            End Get
            Set(value As String)
                ' A Nothing value leaves the Icpe element out of the output, while an empty string
                ' writes an empty Icpe element.
                icpeField = value
                RaisePropertyChanged("Icpe")
            End Set
        End Property

        ''' <summary>
        ''' Replacing the Strankovani object raises a change here, but setting Start or Pocet on the
        ''' existing instance only raises StrankovaniType's own event.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property Strankovani As DpnNotifikace.StrankovaniType
            Get
                Return strankovaniField
            End Get
            Set(value As DpnNotifikace.StrankovaniType)
                strankovaniField = value
                RaisePropertyChanged("Strankovani")
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Reached through IkrDpnVratNotifikaceVstupDataType.Strankovani and written as Start, Pocet,
    ''' Trideni in that order. It sits in a different XML type namespace from the two classes above,
    ''' so changing either URI changes which documents read back into these objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class StrankovaniType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Kept as text, not as a number: values are written and read back exactly as given, and
        ''' nothing here converts them or checks their range.
        ''' </summary>
        Private startField As String

        Private pocetField As String

        Private trideniField As DpnNotifikace.TrideniType

        ''' <summary>
        ''' DataType nonNegativeInteger names the schema type for the serializer; because the
        ''' property is a String, any parsing into a number is left to the code that reads Start.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>
        Public Property Start As String
            Get
                Return Me.startField
            End Get
            Set(value As String)
                Me.startField = value
                Me.RaisePropertyChanged("Start")
            End Set
        End Property

        ''' <summary>
        ''' Same handling as Start: a String typed nonNegativeInteger in the schema, omitted from
        ''' the output when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=1)>
        Public Property Pocet As String
            Get
                Return Me.pocetField
            End Get
            Set(value As String)
                Me.pocetField = value
                Me.RaisePropertyChanged("Pocet")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Trideni As DpnNotifikace.TrideniType
            Get
                Return Me.trideniField
            End Get
            Set(value As DpnNotifikace.TrideniType)
                Me.trideniField = value
                Me.RaisePropertyChanged("Trideni")
            End Set
        End Property

        ''' <summary>
        ''' Raised synchronously on the setting thread by every setter, even when the new value
        ''' equals the old one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so that subclasses can report their own properties; RaiseEvent does nothing
        ''' when no handler is attached, so setters work with no subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Nested under StrankovaniType.Trideni: an Atribut string followed by the Vzestupne flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class TrideniType
        Implements System.ComponentModel.INotifyPropertyChanged

        Private atributField As String

        ''' <summary>
        ''' Boolean defaults to False, and as a value type with no matching Specified member it is
        ''' always written, so an object whose flag was never set serializes the same as one
        ''' explicitly set to False.
        ''' </summary>
        Private vzestupneField As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Atribut As String
            Get
                Return Me.atributField
            End Get
            Set(value As String)
                Me.atributField = value
                Me.RaisePropertyChanged("Atribut")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property Vzestupne As Boolean
            Get
                Return Me.vzestupneField
            End Get
            Set(value As Boolean)
                Me.vzestupneField = value
                Me.RaisePropertyChanged("Vzestupne")
            End Set
        End Property

        ''' <summary>
        ''' Raised by both setters above on every assignment; no value comparison suppresses
        ''' duplicates.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Item class written as a VznikPripadu element inside NotifikaceDpnType.Items, carrying only
    ''' CasVzniku.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class VznikPripaduType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Date defaults to Date.MinValue when never set, and the serializer still writes it
        ''' because Date is a value type, so an unset instance emits that minimum timestamp.
        ''' </summary>
        Private casVznikuField As Date

        ''' <summary>
        ''' Written as an xs:dateTime whose offset depends on the value's Kind: Utc adds a Z, Local
        ''' adds the machine's offset, Unspecified adds none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property CasVzniku As Date
            Get
                Return Me.casVznikuField
            End Get
            Set(value As Date)
                Me.casVznikuField = value
                Me.RaisePropertyChanged("CasVzniku")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Reached through ZmenaPrevzetiType.LekarVystavil; five strings written in the order NazevPzs,
    ''' IcoPzs, IczPzs, Icpe, JmenoLekare, each left out of the XML when Nothing rather than written
    ''' empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class LekarType
        Implements System.ComponentModel.INotifyPropertyChanged

        Private nazevPzsField As String

        Private icoPzsField As String

        Private iczPzsField As String

        ''' <summary>
        ''' Uses the same element name as IkrDpnVratNotifikaceVstupDataType.Icpe, but it is a
        ''' separate field in a different class and type namespace.
        ''' </summary>
        Private icpeField As String

        Private jmenoLekareField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property NazevPzs As String
            Get
                Return Me.nazevPzsField
            End Get
            Set(value As String)
                Me.nazevPzsField = value
                Me.RaisePropertyChanged("NazevPzs")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property IcoPzs As String
            Get
                Return Me.icoPzsField
            End Get
            Set(value As String)
                Me.icoPzsField = value
                Me.RaisePropertyChanged("IcoPzs")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property IczPzs As String
            Get
                Return Me.iczPzsField
            End Get
            Set(value As String)
                Me.iczPzsField = value
                Me.RaisePropertyChanged("IczPzs")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property Icpe As String
            Get
                Return Me.icpeField
            End Get
            Set(value As String)
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property JmenoLekare As String
            Get
                Return Me.jmenoLekareField
            End Get
            Set(value As String)
                Me.jmenoLekareField = value
                Me.RaisePropertyChanged("JmenoLekare")
            End Set
        End Property

        ''' <summary>
        ''' Reports changes to this object's own five strings only.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Item class written as a ZmenaPrevzeti element inside NotifikaceDpnType.Items; it pairs a
    ''' nested LekarType with the time of the change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class ZmenaPrevzetiType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' When Nothing, no LekarVystavil element is written and only CasZmeny appears for this
        ''' item.
        ''' </summary>
        Private lekarVystavilField As DpnNotifikace.LekarType

        Private casZmenyField As Date

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property LekarVystavil As DpnNotifikace.LekarType
            Get
                Return Me.lekarVystavilField
            End Get
            Set(value As DpnNotifikace.LekarType)
                Me.lekarVystavilField = value
                Me.RaisePropertyChanged("LekarVystavil")
            End Set
        End Property

        ''' <summary>
        ''' A Date value, so it is always serialized; the offset follows the Kind rule noted at
        ''' VznikPripaduType.CasVzniku.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property CasZmeny As Date
            Get
                Return Me.casZmenyField
            End Get
            Set(value As Date)
                Me.casZmenyField = value
                Me.RaisePropertyChanged("CasZmeny")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    ''' <summary>
    ''' Item class written as a ZmenaPripadu element: the element name comes from the attribute on
    ''' NotifikaceDpnType.Items, not from this class name. Three strings precede CasZmeny.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class ZmenaUdajuPripaduType
        Implements System.ComponentModel.INotifyPropertyChanged

        Private nazevAtributuField As String

        Private hodnotaPuvodniField As String

        Private hodnotaNovaField As String

        Private casZmenyField As Date

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property NazevAtributu As String
            Get
                Return Me.nazevAtributuField
            End Get
            Set(value As String)
                Me.nazevAtributuField = value
                Me.RaisePropertyChanged("NazevAtributu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property HodnotaPuvodni As String
            Get
                Return Me.hodnotaPuvodniField
            End Get
            Set(value As String)
                Me.hodnotaPuvodniField = value
                Me.RaisePropertyChanged("HodnotaPuvodni")
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=True makes a Nothing value serialize as an empty HodnotaNova element marked
        ''' xsi:nil="true" instead of being omitted, and such an element reads back as Nothing; an
        ''' empty string still writes a plain empty element. The other strings in this class are
        ''' simply left out when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=2)>
        Public Property HodnotaNova As String
            Get
                Return Me.hodnotaNovaField
            End Get
            Set(value As String)
                Me.hodnotaNovaField = value
                Me.RaisePropertyChanged("HodnotaNova")
            End Set
        End Property

        ''' <summary>
        ''' Always written because Date is a value type, even if never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property CasZmeny As Date
            Get
                Return Me.casZmenyField
            End Get
            Set(value As Date)
                Me.casZmenyField = value
                Me.RaisePropertyChanged("CasZmeny")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    ''' <summary>
    ''' Item class written as a ZmenaStavuPodani element; four members in fixed order, with strings
    ''' omitted when Nothing and CasZmeny always present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class ZmenaStavuPodaniType
        Implements System.ComponentModel.INotifyPropertyChanged

        Private idPodaniField As String

        Private stavPodaniField As String

        Private poznamkaField As String

        Private casZmenyField As Date

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property IdPodani As String
            Get
                Return Me.idPodaniField
            End Get
            Set(value As String)
                Me.idPodaniField = value
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property StavPodani As String
            Get
                Return Me.stavPodaniField
            End Get
            Set(value As String)
                Me.stavPodaniField = value
                Me.RaisePropertyChanged("StavPodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Poznamka As String
            Get
                Return Me.poznamkaField
            End Get
            Set(value As String)
                Me.poznamkaField = value
                Me.RaisePropertyChanged("Poznamka")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property CasZmeny As Date
            Get
                Return Me.casZmenyField
            End Get
            Set(value As Date)
                Me.casZmenyField = value
                Me.RaisePropertyChanged("CasZmeny")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    ''' <summary>
    ''' Top of the second object graph: NotifikaceId, then CisloRozhodnuti, then a run of mixed item
    ''' elements. It shares no base class with the first graph's classes and is serialized on its
    ''' own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class NotifikaceDpnType
        Implements System.ComponentModel.INotifyPropertyChanged

        Private notifikaceIdField As String

        Private cisloRozhodnutiField As String

        ''' <summary>
        ''' Untyped array, so one list can hold instances of all four item classes in their document
        ''' order.
        ''' </summary>
        Private itemsField() As Object

        ''' <summary>
        ''' Text typed nonNegativeInteger in the schema; as with StrankovaniType.Start, no
        ''' conversion or check happens here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>
        Public Property NotifikaceId As String
            Get
                Return Me.notifikaceIdField
            End Get
            Set(value As String)
                Me.notifikaceIdField = value
                Me.RaisePropertyChanged("NotifikaceId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property CisloRozhodnuti As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set(value As String)
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property

        ''' <summary>
        ''' Each attribute pairs an element name with a class. When writing, each item's runtime
        ''' type picks the name, so a ZmenaUdajuPripaduType item becomes a ZmenaPripadu element;
        ''' when reading, the name picks the class. An item of any other type makes Serialize throw
        ''' InvalidOperationException. All four share Order 2 because they form one repeating choice
        ''' after CisloRozhodnuti.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VznikPripadu", GetType(DpnNotifikace.VznikPripaduType), Order:=2),
         System.Xml.Serialization.XmlElementAttribute("ZmenaPrevzeti", GetType(DpnNotifikace.ZmenaPrevzetiType), Order:=2),
         System.Xml.Serialization.XmlElementAttribute("ZmenaPripadu", GetType(DpnNotifikace.ZmenaUdajuPripaduType), Order:=2),
         System.Xml.Serialization.XmlElementAttribute("ZmenaStavuPodani", GetType(DpnNotifikace.ZmenaStavuPodaniType), Order:=2)>
        Public Property Items As Object()
            Get
                ' Returns the stored array itself, so replacing its elements in place bypasses the
                ' setter and raises no PropertyChanged.
                Return Me.itemsField
            End Get
            Set(value As Object())
                ' A Nothing array and an empty array both produce no item elements in the output.
                Me.itemsField = value
                Me.RaisePropertyChanged("Items")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' As in every class in this file, each setter passes its property name as a literal
        ''' string, so renaming a property needs that string changed too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
