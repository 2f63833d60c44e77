' Holds a postal address as seven string elements that XmlSerializer reads and writes in the
' IkrMessageTypes namespace, in the sequence set by each property's Order value. Every setter
' stores the value and then raises PropertyChanged with the property's name, so bound views update
' after any assignment. The XmlInclude attribute lets the serializer accept ZmenaMistaPobytuType
' wherever this type is declared, writing it with an xsi:type marker. That subclass reuses
' RaisePropertyChanged for its own properties.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ZmenaMistaPobytuType))>  _
Public Class AdresaDpnType
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Each backing string starts as Nothing, and the serializer leaves out an element whose value
    ''' is Nothing rather than writing an empty one.
    ''' </summary>
    Private uliceField As String
    
    Private cisloPopisneField As String
    
    Private cisloOrientacniField As String
    
    Private nazevObceField As String
    
    Private dodatekField As String
    
    Private postovniSmerovaciCisloField As String
    
    Private kodStatuField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Ulice() As String
        Get
            Return Me.uliceField
        End Get
        Set
            Me.uliceField = value
            ' The name passed here must match the property name exactly, because handlers compare
            ' it as a string. If the property is renamed without this literal, listeners keep
            ' watching a name that is never raised.
            Me.RaisePropertyChanged("Ulice")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CisloPopisne() As String
        Get
            Return Me.cisloPopisneField
        End Get
        Set
            Me.cisloPopisneField = value
            Me.RaisePropertyChanged("CisloPopisne")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property CisloOrientacni() As String
        Get
            Return Me.cisloOrientacniField
        End Get
        Set
            Me.cisloOrientacniField = value
            Me.RaisePropertyChanged("CisloOrientacni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property NazevObce() As String
        Get
            Return Me.nazevObceField
        End Get
        Set
            Me.nazevObceField = value
            Me.RaisePropertyChanged("NazevObce")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Dodatek() As String
        Get
            Return Me.dodatekField
        End Get
        Set
            Me.dodatekField = value
            Me.RaisePropertyChanged("Dodatek")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property PostovniSmerovaciCislo() As String
        Get
            Return Me.postovniSmerovaciCisloField
        End Get
        Set
            Me.postovniSmerovaciCisloField = value
            Me.RaisePropertyChanged("PostovniSmerovaciCislo")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property KodStatu() As String
        Get
            Return Me.kodStatuField
        End Get
        Set
            Me.kodStatuField = value
            Me.RaisePropertyChanged("KodStatu")
        End Set
    End Property
    
    ''' <summary>
    ''' Every setter raises this event, even when the new value equals the old one, because no
    ''' setter compares values first.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The method is protected so that ZmenaMistaPobytuType can raise this same event for its own
    ''' properties. RaiseEvent does nothing when no handler is attached.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
