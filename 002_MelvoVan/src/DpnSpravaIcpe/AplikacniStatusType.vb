' Holds an application-level result for XML exchange: a VysledekKod value followed by zero or more
' VysledekDetailType entries. Each setter stores the value and then raises PropertyChanged with
' the property's name.
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Namespace DpnSpravaIcpe
<Serializable>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class AplikacniStatusType
    Implements INotifyPropertyChanged

    Private vysledekKodField As AplikacniStatusKodType
    ''' <summary>
    ''' Null and an empty array both produce no VysledekDetail elements in the output.
    ''' </summary>
    Private vysledekDetailField() As VysledekDetailType

    <XmlElement(Order:=0)>
    Public Property VysledekKod() As AplikacniStatusKodType
        Get
            Return Me.vysledekKodField
        End Get
        Set
            Me.vysledekKodField = value
            Me.RaisePropertyChanged("VysledekKod")
        End Set
    End Property

    ''' <summary>
    ''' There is no XmlArray wrapper, so each item is written as its own VysledekDetail element
    ''' right after VysledekKod, as Order 1 requires.
    ''' </summary>
    <XmlElement("VysledekDetail", Order:=1)>
    Public Property VysledekDetail() As VysledekDetailType()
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
