' Wraps a single telephone string for XML exchange, serialized as one Telefon element in the
' IkrMessageTypes namespace. Assigning it raises PropertyChanged with the name Telefon.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class KontaktType
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' While this is Nothing, no Telefon element is written, so an unfilled contact serializes as
    ''' an element with no children.
    ''' </summary>
    Private telefonField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Telefon() As String
        Get
            Return Me.telefonField
        End Get
        Set
            Me.telefonField = value
            Me.RaisePropertyChanged("Telefon")
        End Set
    End Property
    
    ''' <summary>
    ''' This is raised on every assignment, even when the value is unchanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
