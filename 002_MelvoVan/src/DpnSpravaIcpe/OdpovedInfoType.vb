' Response metadata: a Date, a StatusType result and two strings, serialized as four elements in
' fixed order, with each one announced through PropertyChanged when set.
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Namespace DpnSpravaIcpe
<Serializable>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class OdpovedInfoType
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Date is a value type, so Cas is always written; an instance whose Cas was never set emits
    ''' Date.MinValue rather than omitting the element.
    ''' </summary>
    Private casField As Date
    ''' <summary>
    ''' A Nothing Status omits its element, even though Cas before it is always present.
    ''' </summary>
    Private statusField As StatusType
    Private pozadavekIdField As String
    Private odpovedIdField As String

    <XmlElement(Order:=0)>
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set
            Me.casField = value
            Me.RaisePropertyChanged("Cas")
        End Set
    End Property

    <XmlElement(Order:=1)>
    Public Property Status() As StatusType
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
            Me.RaisePropertyChanged("Status")
        End Set
    End Property

    <XmlElement(Order:=2)>
    Public Property PozadavekId() As String
        Get
            Return Me.pozadavekIdField
        End Get
        Set
            Me.pozadavekIdField = value
            Me.RaisePropertyChanged("PozadavekId")
        End Set
    End Property

    <XmlElement(Order:=3)>
    Public Property OdpovedId() As String
        Get
            Return Me.odpovedIdField
        End Get
        Set
            Me.odpovedIdField = value
            Me.RaisePropertyChanged("OdpovedId")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Property names are passed as literal strings, so renaming a property without updating its
    ''' string leaves subscribers listening for the old name.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
