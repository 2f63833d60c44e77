' Defines XML-serializable request and response classes for the IkreDpnVratPodani v1 schema, for
' use with System.Xml.Serialization.XmlSerializer. A request envelope derives from
' IkrPozadavekAbstractType, which carries the verzeSluzby attribute, and from
' IkreDpnPozadavekAbstractType, which adds the PozadavekHlavicka header; each concrete envelope
' then holds one PozadavekData payload whose class derives from IkrPozadavekDataAbstractType. The
' two response classes wrap an OdpovedData payload on top of IkreDpnOdpovedAbstractType. Each
' property setter stores its value in a private backing field and then raises PropertyChanged. The
' XmlInclude lists on the abstract bases let the serializer read and write the concrete subtypes
' through xsi:type.
Imports System.ServiceModel.Channels
Imports RestSharp
Imports System.Web
Imports System.Xml.Serialization
Imports MelvoVan.DpnVratPodani

Namespace DpnVratPodani


''' <summary>
''' Response envelope whose single OdpovedData element holds an
''' IkrDpnVratDetailPodaniVystupDataType; the notification comes from the inherited
''' RaisePropertyChanged of IkreDpnOdpovedAbstractType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>  _
Public Class IkreDpnVratDetailPodaniOdpovedType
    Inherits IkreDpnOdpovedAbstractType

    ''' <summary>
    ''' Stays Nothing until assigned or deserialized, and XmlSerializer writes no OdpovedData
    ''' element while it is Nothing.
    ''' </summary>
    Private odpovedDataField As IkrDpnVratDetailPodaniVystupDataType

    ''' <summary>
    ''' XmlSerializer requires that either every serialized member of a class sets Order or none
    ''' does, so any new element added here needs an explicit Order too.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property OdpovedData() As IkrDpnVratDetailPodaniVystupDataType
        Get
            Return Me.odpovedDataField
        End Get
        Set
            Me.odpovedDataField = value
            ' The event is raised after the field is stored, so a handler that reads OdpovedData
            ' sees the new value; there is no equality check, so assigning the same value again
            ' still notifies.
            Me.RaisePropertyChanged("OdpovedData")
        End Set
    End Property
End Class

''' <summary>
''' Response envelope for the list-style queries, shaped like the detail response but carrying an
''' IkrDpnVratPodaniVystupDataType payload.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>  _
Public Class IkreDpnVratPodaniOdpovedType
    Inherits IkreDpnOdpovedAbstractType

    Private odpovedDataField As IkrDpnVratPodaniVystupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property OdpovedData() As IkrDpnVratPodaniVystupDataType
        Get
            Return Me.odpovedDataField
        End Get
        Set
            Me.odpovedDataField = value
            Me.RaisePropertyChanged("OdpovedData")
        End Set
    End Property
End Class

''' <summary>
''' Base of every request payload; without these XmlInclude entries XmlSerializer would reject a
''' concrete payload assigned to a property typed as this abstract class, and would be unable to
''' bind an incoming xsi:type naming one of them.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratDetailPodaniDleIdVstupDataType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratDetailPodaniVstupDataType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPodaniPripaduVstupDataType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPodaniDleRcVstupDataType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPodaniDleIcpeVstupDataType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public MustInherit Class IkrPozadavekDataAbstractType
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared by all payload subclasses; their setters raise it through RaisePropertyChanged, since
    ''' a VB event can only be raised from the class that declares it.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so no null check is needed before
    ''' raising.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Payload that identifies one submission only by IdPodani; it is the data type carried by
''' IkreDpnVratDetailPodaniDleIdType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkrDpnVratDetailPodaniDleIdVstupDataType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>  _
Public Class IkrDpnVratDetailPodaniDleIdVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private idPodaniField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property IdPodani() As String
        Get
            Return Me.idPodaniField
        End Get
        Set
            Me.idPodaniField = value
            Me.RaisePropertyChanged("IdPodani")
        End Set
    End Property
End Class

''' <summary>
''' Detail payload that pairs IdPodani with Icpe; XML output always writes IdPodani first and Icpe
''' second because of their Order values.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkrDpnVratDetailPodaniVstupDataType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>  _
Public Class IkrDpnVratDetailPodaniVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private idPodaniField As String

    Private icpeField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property IdPodani() As String
        Get
            Return Me.idPodaniField
        End Get
        Set
            Me.idPodaniField = value
            Me.RaisePropertyChanged("IdPodani")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
        End Set
    End Property
End Class

''' <summary>
''' Payload for listing submissions of one case, wrapped by IkreDpnVratPodaniPripaduType; its five
''' elements are written in the order CisloRozhodnuti, Icpe, TypPodani, SpravcePojisteni,
''' Strankovani.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkrDpnVratPodaniPripaduVstupDataType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>
Public Class IkrDpnVratPodaniPripaduVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private cisloRozhodnutiField As String

    Private icpeField As String

    ''' <summary>
    ''' Because the property uses XmlElementAttribute with a name rather than XmlArray, each array
    ''' item becomes its own sibling TypPodani element with no wrapper; a Nothing or empty array
    ''' writes no TypPodani element at all.
    ''' </summary>
    Private typPodaniField() As TypPodaniDpnType

    ''' <summary>
    ''' Serialized the same flat way as TypPodani: two entries produce two consecutive
    ''' SpravcePojisteni elements directly under the payload.
    ''' </summary>
    Private spravcePojisteniField() As SpravcePojisteniType

    ''' <summary>
    ''' Single paging element written last in this class, after the repeated SpravcePojisteni
    ''' elements.
    ''' </summary>
    Private strankovaniField As StrankovaniType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set
            Me.cisloRozhodnutiField = value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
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

    <System.Xml.Serialization.XmlElementAttribute("SpravcePojisteni", Order:=3)>  _
    Public Property SpravcePojisteni() As SpravcePojisteniType()
        Get
            Return Me.spravcePojisteniField
        End Get
        Set
            Me.spravcePojisteniField = value
            Me.RaisePropertyChanged("SpravcePojisteni")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Strankovani() As StrankovaniType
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
''' Payload for querying by RodneCislo, wrapped by IkreDpnVratPodaniDleRcType. Unlike the case
''' payload, Strankovani here sits at Order 4 before SpravcePojisteni at Order 5, so the two classes
''' must not be aligned with each other without matching the schema sequence each one follows.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkrDpnVratPodaniDleRcVstupDataType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>
Public Class IkrDpnVratPodaniDleRcVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private icpeField As String

    Private rodneCisloField As String

    ''' <summary>
    ''' Boolean value type, so it can never be Nothing; whether it appears in the XML is decided by
    ''' bezPripaduFieldSpecified, not by its own value.
    ''' </summary>
    Private bezPripaduField As Boolean

    ''' <summary>
    ''' Backing field for the XmlSerializer Specified convention that pairs with BezPripadu.
    ''' </summary>
    Private bezPripaduFieldSpecified As Boolean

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
    Public Property RodneCislo() As String
        Get
            Return Me.rodneCisloField
        End Get
        Set
            Me.rodneCisloField = value
            Me.RaisePropertyChanged("RodneCislo")
        End Set
    End Property

    ''' <summary>
    ''' Only written when BezPripaduSpecified is True; for example, setting BezPripadu = True while
    ''' leaving BezPripaduSpecified False sends no BezPripadu element, because this setter does not
    ''' touch the flag.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
    ''' XmlIgnore keeps the flag itself out of the XML, while the name suffix makes XmlSerializer
    ''' read it before writing BezPripadu and set it to True when a BezPripadu element is
    ''' deserialized.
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

    ''' <summary>
    ''' Repeated TypPodani elements at Order 3, written after the optional BezPripadu and before
    ''' Strankovani.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("TypPodani", Order:=3)>  _
    Public Property TypPodani() As TypPodaniDpnType()
        Get
            Return Me.typPodaniField
        End Get
        Set
            Me.typPodaniField = value
            Me.RaisePropertyChanged("TypPodani")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Strankovani() As StrankovaniType
        Get
            Return Me.strankovaniField
        End Get
        Set
            Me.strankovaniField = value
            Me.RaisePropertyChanged("Strankovani")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("SpravcePojisteni", Order:=5)>  _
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
''' Root base of all request envelopes; the XmlInclude list covers the intermediate
''' IkreDpnPozadavekAbstractType and the concrete envelopes so a request typed as this class still
''' serializes with the right xsi:type.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPodaniDleIdType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPodaniType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniPripaduType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniDleRcType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniDleIcpeType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public MustInherit Class IkrPozadavekAbstractType
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Holds the verzeSluzby value; while it is Nothing the attribute is left out of the root
    ''' element.
    ''' </summary>
    Private verzeSluzbyField As String

    ''' <summary>
    ''' XmlAttributeAttribute puts the value on the envelope element itself, so it carries no Order
    ''' and does not take part in the element sequence.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property verzeSluzby() As String
        Get
            Return Me.verzeSluzbyField
        End Get
        Set
            Me.verzeSluzbyField = value
            Me.RaisePropertyChanged("verzeSluzby")
        End Set
    End Property

    ''' <summary>
    ''' Raised by this class and by every envelope subclass through the protected
    ''' RaisePropertyChanged below.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Adds the request header between the root base and the concrete envelopes; it lives in the
''' IkreDpnMessages namespace while the concrete envelopes use the IkreDpnVratPodani namespace.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPodaniDleIdType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPodaniType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniPripaduType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniDleRcType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniDleIcpeType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
Public MustInherit Class IkreDpnPozadavekAbstractType
    Inherits IkrPozadavekAbstractType

    ''' <summary>
    ''' Header shared by all concrete envelopes; left as Nothing, no PozadavekHlavicka element is
    ''' written.
    ''' </summary>
    Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

    ''' <summary>
    ''' Both this property and PozadavekData in each subclass use Order:=0, which works because
    ''' XmlSerializer writes base-class members before derived-class members, so the header always
    ''' precedes the payload.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
        Get
            Return Me.pozadavekHlavickaField
        End Get
        Set
            Me.pozadavekHlavickaField = value
            Me.RaisePropertyChanged("PozadavekHlavicka")
        End Set
    End Property
End Class

''' <summary>
''' Envelope pairing the shared header with an IkrDpnVratDetailPodaniDleIdVstupDataType payload that
''' carries only IdPodani.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkreDpnVratDetailPodaniDleIdType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>
Public Class IkreDpnVratDetailPodaniDleIdType
    Inherits IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkrDpnVratDetailPodaniDleIdVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekData() As IkrDpnVratDetailPodaniDleIdVstupDataType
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
''' Envelope pairing the shared header with an IkrDpnVratDetailPodaniVstupDataType payload that
''' carries IdPodani and Icpe.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkreDpnVratDetailPodaniType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>  _
Public Class IkreDpnVratDetailPodaniType
    Inherits IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkrDpnVratDetailPodaniVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekData() As IkrDpnVratDetailPodaniVstupDataType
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
''' Envelope pairing the shared header with the case-based listing payload; its paging and filter
''' arrays live on the payload, not here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkreDpnVratPodaniPripaduType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>
Public Class IkreDpnVratPodaniPripaduType
    Inherits IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkrDpnVratPodaniPripaduVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekData() As IkrDpnVratPodaniPripaduVstupDataType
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
''' Envelope pairing the shared header with the RodneCislo-based listing payload, whose BezPripadu
''' element depends on BezPripaduSpecified.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IkreDpnVratPodaniDleRcType", [Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")>
Public Class IkreDpnVratPodaniDleRcType
    Inherits IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkrDpnVratPodaniDleRcVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekData() As IkrDpnVratPodaniDleRcVstupDataType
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
''' Content of PozadavekHlavicka; its setters notify through the RaisePropertyChanged inherited from
''' IkreHlavickaAbstractType, and the element sequence is PozadavekInfo then KlientInfo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
Public Class IkreDpnPozadavekHlavickaType
    Inherits IkreHlavickaAbstractType

    ''' <summary>
    ''' Left as Nothing, the PozadavekInfo element is omitted from the header.
    ''' </summary>
    Private pozadavekInfoField As PozadavekInfoType

    Private klientInfoField As KlientInfoType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekInfo() As PozadavekInfoType
        Get
            Return Me.pozadavekInfoField
        End Get
        Set
            Me.pozadavekInfoField = value
            Me.RaisePropertyChanged("PozadavekInfo")
        End Set
    End Property

    ''' <summary>
    ''' Order:=1 places KlientInfo after PozadavekInfo; swapping the two Order values would reverse
    ''' their order in every outgoing header.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property KlientInfo() As KlientInfoType
        Get
            Return Me.klientInfoField
        End Get
        Set
            Me.klientInfoField = value
            Me.RaisePropertyChanged("KlientInfo")
        End Set
    End Property
End Class

End Namespace
