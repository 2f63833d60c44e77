' Extends the request with a start date and an optional end date, DatumVychazekOd and
' DatumVychazekDo, both written as xs:date after the inherited elements.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniZuspvyType
    Inherits ZadostAbstractType
    
    ''' <summary>
    ''' This date is written even when it was never set, as the Date default.
    ''' </summary>
    Private datumVychazekOdField As Date
    
    Private datumVychazekDoField As Date
    
    ''' <summary>
    ''' This flag decides whether DatumVychazekDo is emitted. With its default of False, the end
    ''' date is skipped on write whatever it holds. After reading, the flag shows whether the
    ''' element existed, since the Date field itself can never be Nothing.
    ''' </summary>
    Private datumVychazekDoFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVychazekOd() As Date
        Get
            Return Me.datumVychazekOdField
        End Get
        Set
            Me.datumVychazekOdField = value
            Me.RaisePropertyChanged("DatumVychazekOd")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumVychazekDo() As Date
        Get
            Return Me.datumVychazekDoField
        End Get
        Set
            Me.datumVychazekDoField = value
            Me.RaisePropertyChanged("DatumVychazekDo")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumVychazekDoSpecified() As Boolean
        Get
            Return Me.datumVychazekDoFieldSpecified
        End Get
        Set
            Me.datumVychazekDoFieldSpecified = value
            Me.RaisePropertyChanged("DatumVychazekDoSpecified")
        End Set
    End Property
End Class
End Namespace
