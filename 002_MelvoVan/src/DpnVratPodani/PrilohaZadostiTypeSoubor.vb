' Carries an attachment's bytes together with three descriptive values: mime type, file name and
' size. XmlSerializer writes the three values as attributes of the enclosing Soubor element and
' the byte array as that element's text content in base64. Because of AnonymousType, the class has
' no named schema type of its own. Each setter stores the value and then raises PropertyChanged.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Binární obsah souboru v base64 kódování.
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PrilohaZadostiTypeSoubor
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private mimeTypField As String
    
    Private nazevSouboruField As String
    
    ''' <summary>
    ''' The size is kept as a string while the attribute's DataType is nonNegativeInteger, and
    ''' nothing ties it to the real length of valueField, so callers must set it to match.
    ''' </summary>
    Private velikostSouboruField As String
    
    Private valueField() As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property mimeTyp() As String
        Get
            Return Me.mimeTypField
        End Get
        Set (Value As String)
            Me.mimeTypField = value
            Me.RaisePropertyChanged("mimeTyp")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property nazevSouboru() As String
        Get
            Return Me.nazevSouboruField
        End Get
        Set (Value As String)
            Me.nazevSouboruField = value
            Me.RaisePropertyChanged("nazevSouboru")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="nonNegativeInteger")>  _
    Public Property velikostSouboru() As String
        Get
            Return Me.velikostSouboruField
        End Get
        Set (Value As String)
            Me.velikostSouboruField = value
            Me.RaisePropertyChanged("velikostSouboru")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlText with base64Binary turns the bytes into base64 text inside the element; for example,
    ''' a 3-byte array becomes 4 base64 characters, so the text is about a third larger than the
    ''' data.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="base64Binary")>  _
    Public Property Value() As Byte()
        Get
            Return Me.valueField
        End Get
        Set (Value() As Byte)
            ' The array reference is stored without copying, so later edits to the caller's array
            ' change the content that will be serialized.
            Me.valueField = value
            Me.RaisePropertyChanged("Value")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
