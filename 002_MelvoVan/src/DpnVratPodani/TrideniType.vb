' Holds one sort instruction, an attribute name and a direction flag, serialized as two ordered
' elements; each setter stores the value and then raises PropertyChanged.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Obecný typ pro třídění
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class TrideniType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The attribute name is free text, and nothing here checks that it names a real field.
    ''' </summary>
    Private atributField As String
    
    ''' <summary>
    ''' A Boolean has no Specified companion here, so XmlSerializer always writes it, and an
    ''' instance whose flag was never set still writes Vzestupne as false.
    ''' </summary>
    Private vzestupneField As Boolean
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Atribut() As String
        Get
            Return Me.atributField
        End Get
        Set (Value As String)
            Me.atributField = value
            Me.RaisePropertyChanged("Atribut")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Vzestupne() As Boolean
        Get
            Return Me.vzestupneField
        End Get
        Set (Value As Boolean)
            Me.vzestupneField = value
            Me.RaisePropertyChanged("Vzestupne")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Raised on every set, whether or not the value changed.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
