' Describes the requesting client for XML serialization. KlientInfoType holds five ordered
' elements, one of them a nested KlientInfoTypeOrganizaceInfo with four string elements of its
' own. Each setter stores its value and then raises PropertyChanged with the property's name. A
' subscriber on KlientInfoType therefore sees a new OrganizaceInfo instance being assigned, but
' not edits made inside it, which raise only on the nested object's own event.
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Namespace DpnSpravaIcpe
<Serializable>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class KlientInfoType
    Implements INotifyPropertyChanged

    Private typKlientaField As TypKlientaType
    Private klientIdField As String
    Private jmenoUzivateleField As String
    ''' <summary>
    ''' When this is Nothing, no OrganizaceInfo element is written.
    ''' </summary>
    Private organizaceInfoField As KlientInfoTypeOrganizaceInfo
    Private identifikatorDatoveSchrankyField As String

    <XmlElement(Order:=0)>
    Public Property TypKlienta() As TypKlientaType
        Get
            Return Me.typKlientaField
        End Get
        Set
            Me.typKlientaField = value
            Me.RaisePropertyChanged("TypKlienta")
        End Set
    End Property

    ''' <summary>
    ''' The token DataType names the schema type only; the value stays a String, and this class does
    ''' not trim or collapse its whitespace.
    ''' </summary>
    <XmlElement(DataType:="token", Order:=1)>
    Public Property KlientId() As String
        Get
            Return Me.klientIdField
        End Get
        Set
            Me.klientIdField = value
            Me.RaisePropertyChanged("KlientId")
        End Set
    End Property

    <XmlElement(Order:=2)>
    Public Property JmenoUzivatele() As String
        Get
            Return Me.jmenoUzivateleField
        End Get
        Set
            Me.jmenoUzivateleField = value
            Me.RaisePropertyChanged("JmenoUzivatele")
        End Set
    End Property

    <XmlElement(Order:=3)>
    Public Property OrganizaceInfo() As KlientInfoTypeOrganizaceInfo
        Get
            Return Me.organizaceInfoField
        End Get
        Set
            Me.organizaceInfoField = value
            Me.RaisePropertyChanged("OrganizaceInfo")
        End Set
    End Property

    ''' <summary>
    ''' Uses the same token mapping as KlientId; an unset value leaves the element out.
    ''' </summary>
    <XmlElement(DataType:="token", Order:=4)>
    Public Property IdentifikatorDatoveSchranky() As String
        Get
            Return Me.identifikatorDatoveSchrankyField
        End Get
        Set
            Me.identifikatorDatoveSchrankyField = value
            Me.RaisePropertyChanged("IdentifikatorDatoveSchranky")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Handlers run synchronously inside the setter, after the field is stored, so they already
    ''' read the new value.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
''' <summary>
''' AnonymousType means the schema defines this block inline under KlientInfoType's OrganizaceInfo
''' element, with no named schema type of its own.
''' </summary>
<Serializable>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class KlientInfoTypeOrganizaceInfo
    Implements INotifyPropertyChanged

    Private nazevOrganizaceField As String
    Private iCOField As String
    Private variabilniSymbolField As String
    Private cisloCertifikatuField As String

    <XmlElement(Order:=0)>
    Public Property NazevOrganizace() As String
        Get
            Return Me.nazevOrganizaceField
        End Get
        Set
            Me.nazevOrganizaceField = value
            Me.RaisePropertyChanged("NazevOrganizace")
        End Set
    End Property

    <XmlElement(Order:=1)>
    Public Property ICO() As String
        Get
            Return Me.iCOField
        End Get
        Set
            ' The field is iCOField but the string passed here must match the property name ICO
            ' for bindings to pick up the change.
            Me.iCOField = value
            Me.RaisePropertyChanged("ICO")
        End Set
    End Property

    ''' <summary>
    ''' This is kept as a String although the schema type is nonNegativeInteger, so leading zeros
    ''' and very large values pass through unchanged; this class makes no numeric check.
    ''' </summary>
    <XmlElement(DataType:="nonNegativeInteger", Order:=2)>
    Public Property VariabilniSymbol() As String
        Get
            Return Me.variabilniSymbolField
        End Get
        Set
            Me.variabilniSymbolField = value
            Me.RaisePropertyChanged("VariabilniSymbol")
        End Set
    End Property

    <XmlElement(Order:=3)>
    Public Property CisloCertifikatu() As String
        Get
            Return Me.cisloCertifikatuField
        End Get
        Set
            Me.cisloCertifikatuField = value
            Me.RaisePropertyChanged("CisloCertifikatu")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
