' Adds one date, DatumVystaveniKeDni, to the request fields inherited from ZadostAbstractType. It
' is written after all inherited elements as an xs:date, so only the day is kept and any time part
' is dropped.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniZolusuType
    Inherits ZadostAbstractType
    
    ''' <summary>
    ''' This defaults to the Date minimum value, and because it has no Specified flag the element is
    ''' always written.
    ''' </summary>
    Private datumVystaveniKeDniField As Date
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVystaveniKeDni() As Date
        Get
            Return Me.datumVystaveniKeDniField
        End Get
        Set
            Me.datumVystaveniKeDniField = value
            Me.RaisePropertyChanged("DatumVystaveniKeDni")
        End Set
    End Property
End Class
End Namespace
