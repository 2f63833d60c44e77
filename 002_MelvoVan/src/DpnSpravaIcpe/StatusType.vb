' Result block used by OdpovedInfoType.Status: a code plus zero or more detail entries. It mirrors
' AplikacniStatusType but holds StatusTypeVysledekDetail items, so the two classes cannot share
' detail arrays.
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Namespace DpnSpravaIcpe
<Serializable>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class StatusType
    Implements INotifyPropertyChanged

    Private vysledekKodField As StatusKodType
    Private vysledekDetailField() As StatusTypeVysledekDetail

    <XmlElement(Order:=0)>
    Public Property VysledekKod() As StatusKodType
        Get
            Return Me.vysledekKodField
        End Get
        Set
            Me.vysledekKodField = value
            Me.RaisePropertyChanged("VysledekKod")
        End Set
    End Property

    ''' <summary>
    ''' Each array item becomes a sibling VysledekDetail element after VysledekKod. Replacing an
    ''' item inside the array raises no event; only assigning a new array does.
    ''' </summary>
    <XmlElement("VysledekDetail", Order:=1)>
    Public Property VysledekDetail() As StatusTypeVysledekDetail()
        Get
            Return Me.vysledekDetailField
        End Get
        Set
            Me.vysledekDetailField = value
            Me.RaisePropertyChanged("VysledekDetail")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
