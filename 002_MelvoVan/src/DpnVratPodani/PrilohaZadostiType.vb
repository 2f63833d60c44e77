' Describes one attachment: its kind, a file name, and a PrilohaZadostiTypeSoubor that carries the
' bytes, written as three elements in that order. The setters only store and notify, so the object
' holds whatever the caller assigns, with no validation.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Informace o konkrétním dokumentu - přílohy k žádosti
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PrilohaZadostiType
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private druhPrilohyField As DruhPrilohyType
    
    ''' <summary>
    ''' This name and the nazevSouboru attribute inside Soubor are separate values, and nothing here
    ''' keeps them equal.
    ''' </summary>
    Private nazevField As String
    
    ''' <summary>
    ''' Assigning a new content object raises PropertyChanged for Soubor, but changes made inside
    ''' that object are reported only through its own event.
    ''' </summary>
    Private souborField As PrilohaZadostiTypeSoubor
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property DruhPrilohy() As DruhPrilohyType
        Get
            Return Me.druhPrilohyField
        End Get
        Set (Value As DruhPrilohyType)
            Me.druhPrilohyField = value
            Me.RaisePropertyChanged("DruhPrilohy")
        End Set
    End Property
    
    '''<summary>
    '''Název souboru
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Nazev() As String
        Get
            Return Me.nazevField
        End Get
        Set (Value As String)
            Me.nazevField = value
            Me.RaisePropertyChanged("Nazev")
        End Set
    End Property
    
    '''<summary>
    '''Binární obsah souboru v base64 kódování.
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Soubor() As PrilohaZadostiTypeSoubor
        Get
            Return Me.souborField
        End Get
        Set (Value As PrilohaZadostiTypeSoubor)
            ' The reference is stored as given, so afterwards the caller and this object share the
            ' same PrilohaZadostiTypeSoubor instance.
            Me.souborField = value
            Me.RaisePropertyChanged("Soubor")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
