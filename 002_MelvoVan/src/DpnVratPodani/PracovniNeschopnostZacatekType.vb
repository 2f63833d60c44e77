' Adds one optional VychazkyType element, Vychazky, after the elements inherited from
' PracovniNeschopnostAbstractType. While it is Nothing it is not written, and assigning it raises
' PropertyChanged through the inherited RaisePropertyChanged.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PracovniNeschopnostZacatekType
    Inherits PracovniNeschopnostAbstractType
    
    Private vychazkyField As VychazkyType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Vychazky() As VychazkyType
        Get
            Return Me.vychazkyField
        End Get
        Set
            Me.vychazkyField = value
            Me.RaisePropertyChanged("Vychazky")
        End Set
    End Property
End Class
End Namespace
