' Holds one time window as two strings, CasOd and CasDo, which XmlSerializer writes as child
' elements in that order; ZmenaVychazekType keeps an array of these. Each setter stores the value
' and then raises PropertyChanged with the property name.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Interval vycházek
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class IntervalVychazekType
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Times stay as text with no parsing and no check that CasOd comes before CasDo, so the caller
    ''' is responsible for their format and order.
    ''' </summary>
    Private casOdField As String
    
    Private casDoField As String
    
    '''<summary>
    '''Čas od kdy jsou povoleny.
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property CasOd() As String
        Get
            Return Me.casOdField
        End Get
        Set (Value As String)
            Me.casOdField = value
            Me.RaisePropertyChanged("CasOd")
        End Set
    End Property
    
    '''<summary>
    '''Čas do kdy jsou povoleny.
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CasDo() As String
        Get
            Return Me.casDoField
        End Get
        Set (Value As String)
            Me.casDoField = value
            Me.RaisePropertyChanged("CasDo")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Both setters call this after the field is updated, and it raises the event even if the value
    ''' did not change.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
