' Serves as the shared base of the filing messages. It cannot be created directly, and each type
' listed in its XmlInclude attributes inherits the three leading elements KodSSZ, SpravcePojisteni
' and CisloRozhodnuti. XmlSerializer writes base-class elements before derived ones, so these
' three open the XML of every subclass, followed by the subclass elements in their own Order. The
' XmlInclude list is what lets the serializer map an xsi:type value back to the right derived
' class when a property is typed as this base.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ZadostAbstractType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZuspvyType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZpnpusType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusuType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusouType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniHolType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPtdpnType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRdpn3Type)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRdpn1Type))>  _
Public MustInherit Class PodaniAbstractType
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private kodSSZField As String
    
    Private spravcePojisteniField As SpravcePojisteniType
    
    Private cisloRozhodnutiField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property KodSSZ() As String
        Get
            Return Me.kodSSZField
        End Get
        Set
            Me.kodSSZField = value
            Me.RaisePropertyChanged("KodSSZ")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property SpravcePojisteni() As SpravcePojisteniType
        Get
            Return Me.spravcePojisteniField
        End Get
        Set
            Me.spravcePojisteniField = value
            Me.RaisePropertyChanged("SpravcePojisteni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set
            Me.cisloRozhodnutiField = value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' This method is protected and cannot be overridden. ZadostAbstractType and the Podani types
    ''' below it therefore raise PropertyChanged through this one method and this one event.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
