' Abstract root of the response messages, carrying the verzeSluzby attribute and the one
' PropertyChanged event that subclasses raise through RaisePropertyChanged. The XmlInclude list
' lets XmlSerializer, given this base type, write and read the listed subclasses by xsi:type.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace DpnSpravaIcpe
<Serializable>
<XmlInclude(GetType(IkreDpnOdpovedAbstractType))>
<XmlInclude(GetType(IkreDpnZneplatniIcpeOdpovedType))>
<XmlInclude(GetType(IkreDpnVratIcpeOdpovedType))>
<XmlInclude(GetType(IkreDpnVytvorIcpeOdpovedType))>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public MustInherit Class IkrOdpovedAbstractType
    Implements INotifyPropertyChanged

    Private verzeSluzbyField As String

    <XmlAttribute>
    Public Property verzeSluzby As String
        Get
            Return Me.verzeSluzbyField
        End Get
        Set
            Me.verzeSluzbyField = value
            Me.RaisePropertyChanged("verzeSluzby")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' This raises on every set, even when the new value equals the old one; with no subscribers,
    ''' RaiseEvent does nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class


End Namespace
