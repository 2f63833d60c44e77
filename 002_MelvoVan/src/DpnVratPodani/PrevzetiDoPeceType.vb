' Records, as a flag, an optional change date and the handing-over doctor, whether care was taken
' over, serialized as three ordered elements. DatumZmeny is a value-type Date, so the companion
' DatumZmenySpecified flag, not Nothing, decides whether it appears in the XML, and callers must
' set both. Each setter raises PropertyChanged after storing the value.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Informace o tom, zda bylo potvrzení převzato do péče
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PrevzetiDoPeceType
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private prevzetiDoPeceField As PriznakType
    
    ''' <summary>
    ''' Holds Date.MinValue until set, and that default is not written on its own because writing
    ''' depends on datumZmenyFieldSpecified.
    ''' </summary>
    Private datumZmenyField As Date
    
    Private datumZmenyFieldSpecified As Boolean
    
    Private lekarPredalField As LekarType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PrevzetiDoPece() As PriznakType
        Get
            Return Me.prevzetiDoPeceField
        End Get
        Set (Value As PriznakType)
            Me.prevzetiDoPeceField = value
            Me.RaisePropertyChanged("PrevzetiDoPece")
        End Set
    End Property
    
    ''' <summary>
    ''' DataType date makes XmlSerializer write only the calendar day as xs:date and drop any
    ''' time-of-day part.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumZmeny() As Date
        Get
            Return Me.datumZmenyField
        End Get
        Set (Value As Date)
            Me.datumZmenyField = value
            Me.RaisePropertyChanged("DatumZmeny")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. XmlSerializer reads it by the Specified naming
    ''' pattern: it writes DatumZmeny only when the flag is True and sets the flag True when it
    ''' reads that element. For example, setting DatumZmeny but leaving this flag False gives output
    ''' with no DatumZmeny element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumZmenySpecified() As Boolean
        Get
            Return Me.datumZmenyFieldSpecified
        End Get
        Set (Value As Boolean)
            Me.datumZmenyFieldSpecified = value
            Me.RaisePropertyChanged("DatumZmenySpecified")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property LekarPredal() As LekarType
        Get
            Return Me.lekarPredalField
        End Get
        Set (Value As LekarType)
            Me.lekarPredalField = value
            Me.RaisePropertyChanged("LekarPredal")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
