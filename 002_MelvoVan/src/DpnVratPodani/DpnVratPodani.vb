' Declares XML-serializable request classes for a lookup keyed by Icpe with optional filters,
' paging and sorting. The classes follow the same pattern as the other message types, where every
' setter stores its value and then raises PropertyChanged. IkreDpnVratPodaniDleIcpeType carries
' the inherited header plus a IkrDpnVratPodaniDleIcpeVstupDataType payload. That payload embeds a
' StrankovaniType, which has its own change notification because it does not derive from the
' shared bases.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Diagnostics

Namespace DpnVratPodani

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>  _
    Public Class IkreDpnVratPodaniDleIcpeType
        Inherits IkreDpnPozadavekAbstractType

        Private pozadavekDataField As IkrDpnVratPodaniDleIcpeVstupDataType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVratPodaniDleIcpeVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>  _
    Public Class IkrDpnVratPodaniDleIcpeVstupDataType
        Inherits IkrPozadavekDataAbstractType

        Private icpeField As String

        ''' <summary>
        ''' A Boolean cannot be Nothing, so this field alone cannot show whether the element was
        ''' present.
        ''' </summary>
        Private bezPripaduField As Boolean

        ''' <summary>
        ''' Companion flag that XmlSerializer checks by naming convention. BezPripadu is written
        ''' only when this is True, and it is set to True on reading when the element appears. For
        ''' example, setting BezPripadu to True with the flag left False writes no BezPripadu
        ''' element.
        ''' </summary>
        Private bezPripaduFieldSpecified As Boolean

        ''' <summary>
        ''' Each array item becomes its own TypPodani element with no wrapper element. A two-item
        ''' array writes two sibling TypPodani elements, and a Nothing array writes none.
        ''' </summary>
        Private typPodaniField() As TypPodaniDpnType

        Private strankovaniField As StrankovaniType

        Private spravcePojisteniField() As SpravcePojisteniType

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
        Public Property BezPripadu() As Boolean
            Get
                Return Me.bezPripaduField
            End Get
            Set
                Me.bezPripaduField = value
                Me.RaisePropertyChanged("BezPripadu")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; it only steers whether BezPripadu is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BezPripaduSpecified() As Boolean
            Get
                Return Me.bezPripaduFieldSpecified
            End Get
            Set
                Me.bezPripaduFieldSpecified = value
                Me.RaisePropertyChanged("BezPripaduSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("TypPodani", Order:=2)>  _
        Public Property TypPodani() As TypPodaniDpnType()
            Get
                Return Me.typPodaniField
            End Get
            Set
                Me.typPodaniField = value
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property

        ''' <summary>
        ''' Order 0 to 4 fixes the sequence as Icpe, BezPripadu, the TypPodani items, Strankovani,
        ''' then the SpravcePojisteni items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Strankovani() As StrankovaniType
            Get
                Return Me.strankovaniField
            End Get
            Set
                Me.strankovaniField = value
                Me.RaisePropertyChanged("Strankovani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("SpravcePojisteni", Order:=4)>  _
        Public Property SpravcePojisteni() As SpravcePojisteniType()
            Get
                Return Me.spravcePojisteniField
            End Get
            Set
                Me.spravcePojisteniField = value
                Me.RaisePropertyChanged("SpravcePojisteni")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A standalone class in the IkrMessageTypes namespace that raises PropertyChanged itself,
    ''' since it inherits from Object rather than from the request bases.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StrankovaniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Start and Pocet are held as strings because xsd:nonNegativeInteger has no upper bound.
        ''' This lets a value beyond the range of Int64 still be represented as digits such as "0"
        ''' or "50".
        ''' </summary>
        Private startField As String

        Private pocetField As String

        Private trideniField As TrideniType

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
        ''' Written after Start and Pocet; when left Nothing, no Trideni element is emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Trideni() As TrideniType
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
        ''' Every setter in this class calls this after assigning. With no handlers attached, the
        ''' raise has no effect.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
