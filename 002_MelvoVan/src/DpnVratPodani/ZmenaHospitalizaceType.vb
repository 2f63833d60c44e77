' Holds the start date and optional end date of a hospital stay as two xs:date elements. The start
' is always serialized, while the end appears only when HospitalizaceDoSpecified is True, which
' lets a stay still in progress be sent without an end date. Each setter stores the value and then
' raises PropertyChanged.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Informace o hospitalizaci
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class ZmenaHospitalizaceType
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The start date has no Specified flag, so it is written even if never set, as the default
    ''' Date.MinValue day.
    ''' </summary>
    Private hospitalizaceOdField As Date
    
    Private hospitalizaceDoField As Date
    
    ''' <summary>
    ''' Must be set True together with HospitalizaceDo for the end date to appear; XmlSerializer
    ''' sets it True when the input it reads contains that element.
    ''' </summary>
    Private hospitalizaceDoFieldSpecified As Boolean
    
    '''<summary>
    '''Datum začátku hospitalizace
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property HospitalizaceOd() As Date
        Get
            Return Me.hospitalizaceOdField
        End Get
        Set (Value As Date)
            Me.hospitalizaceOdField = value
            Me.RaisePropertyChanged("HospitalizaceOd")
        End Set
    End Property
    
    '''<summary>
    '''Datum konce hospitalizace
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property HospitalizaceDo() As Date
        Get
            ' Returns Date.MinValue when no end date was set or read, so check
            ' HospitalizaceDoSpecified before using the value.
            Return Me.hospitalizaceDoField
        End Get
        Set (Value As Date)
            ' Nothing checks that the end date is not earlier than HospitalizaceOd.
            Me.hospitalizaceDoField = value
            Me.RaisePropertyChanged("HospitalizaceDo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HospitalizaceDoSpecified() As Boolean
        Get
            Return Me.hospitalizaceDoFieldSpecified
        End Get
        Set (Value As Boolean)
            Me.hospitalizaceDoFieldSpecified = value
            Me.RaisePropertyChanged("HospitalizaceDoSpecified")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
