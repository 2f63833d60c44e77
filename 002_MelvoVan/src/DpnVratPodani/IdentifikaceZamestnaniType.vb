' Describes one employment record for XML exchange: an identifier, a name, a variable symbol, a
' profession and an address, written by XmlSerializer in Order 0 to 4. Adresa is declared as
' AdresaDpnType, so it may also carry a ZmenaMistaPobytuType, which the serializer marks with
' xsi:type. Each setter stores the value and raises PropertyChanged under the property's name.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class IdentifikaceZamestnaniType
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' This is stored as a String even though the XML data type is nonNegativeInteger, so the code
    ''' holds the digits as text and never converts them to a number.
    ''' </summary>
    Private idZamestnaniField As String
    
    Private nazevField As String
    
    Private variabilniSymbolField As String
    
    Private profeseField As String
    
    ''' <summary>
    ''' This holds a reference, not a copy. Later changes to the same AdresaDpnType instance show up
    ''' here too, but they raise that object's PropertyChanged, not this one's.
    ''' </summary>
    Private adresaField As AdresaDpnType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>  _
    Public Property IdZamestnani() As String
        Get
            Return Me.idZamestnaniField
        End Get
        Set
            Me.idZamestnaniField = value
            Me.RaisePropertyChanged("IdZamestnani")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Nazev() As String
        Get
            Return Me.nazevField
        End Get
        Set
            Me.nazevField = value
            Me.RaisePropertyChanged("Nazev")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property VariabilniSymbol() As String
        Get
            Return Me.variabilniSymbolField
        End Get
        Set
            Me.variabilniSymbolField = value
            Me.RaisePropertyChanged("VariabilniSymbol")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Profese() As String
        Get
            Return Me.profeseField
        End Get
        Set
            Me.profeseField = value
            Me.RaisePropertyChanged("Profese")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Adresa() As AdresaDpnType
        Get
            Return Me.adresaField
        End Get
        Set
            Me.adresaField = value
            Me.RaisePropertyChanged("Adresa")
        End Set
    End Property
    
    ''' <summary>
    ''' Only assignments to these five properties raise this event; edits inside the nested address
    ''' object do not reach it.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
