' Holds the parts of an address as seven plain strings that XmlSerializer writes as child elements
' in the urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1 namespace, in the sequence set by each
' property's Order value. Each property has a backing field and a setter that stores the value and
' then calls RaisePropertyChanged, so a bound view or listener sees each change by property name.
' No setter checks format or length, so callers must supply values the schema accepts.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Adresa cizince na území ČR (Vízum, dlouhodobý pobyt)
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class AdresaDpnZahrType
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Backing fields start as Nothing, and XmlSerializer leaves out the element for any field
    ''' still Nothing when writing, so an unset part simply does not appear in the output.
    ''' </summary>
    Private uliceField As String
    
    Private cisloPopisneField As String
    
    Private cisloOrientacniField As String
    
    Private nazevObceField As String
    
    Private dodatekField As String
    
    ''' <summary>
    ''' The postal code is kept as text rather than a number, so leading zeros or spaces in the
    ''' input survive a round trip unchanged.
    ''' </summary>
    Private postovniSmerovaciCisloField As String
    
    ''' <summary>
    ''' The country code is stored as given; nothing here checks it against a code list.
    ''' </summary>
    Private kodStatuField As String
    
    '''<summary>
    '''Ulice, náves, lokalita (Peroutkova, Žižkovo náměstí, Klášterní hora)
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Ulice() As String
        Get
            Return Me.uliceField
        End Get
        Set (Value As String)
            ' Setters store first and notify second, so a handler that reads Ulice inside
            ' PropertyChanged already sees the new value.
            Me.uliceField = value
            ' The name passed must match the property name exactly, because listeners match on
            ' this string to know which part changed.
            Me.RaisePropertyChanged("Ulice")
        End Set
    End Property
    
    '''<summary>
    '''Č.p.
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CisloPopisne() As String
        Get
            Return Me.cisloPopisneField
        End Get
        Set (Value As String)
            Me.cisloPopisneField = value
            Me.RaisePropertyChanged("CisloPopisne")
        End Set
    End Property
    
    '''<summary>
    '''Č.o.
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property CisloOrientacni() As String
        Get
            Return Me.cisloOrientacniField
        End Get
        Set (Value As String)
            Me.cisloOrientacniField = value
            Me.RaisePropertyChanged("CisloOrientacni")
        End Set
    End Property
    
    '''<summary>
    '''Obec
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property NazevObce() As String
        Get
            Return Me.nazevObceField
        End Get
        Set (Value As String)
            Me.nazevObceField = value
            Me.RaisePropertyChanged("NazevObce")
        End Set
    End Property
    
    '''<summary>
    '''Dodatek
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Dodatek() As String
        Get
            Return Me.dodatekField
        End Get
        Set (Value As String)
            Me.dodatekField = value
            Me.RaisePropertyChanged("Dodatek")
        End Set
    End Property
    
    '''<summary>
    '''Pošta
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property PostovniSmerovaciCislo() As String
        Get
            Return Me.postovniSmerovaciCisloField
        End Get
        Set (Value As String)
            Me.postovniSmerovaciCisloField = value
            Me.RaisePropertyChanged("PostovniSmerovaciCislo")
        End Set
    End Property
    
    '''<summary>
    '''Kód země
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property KodStatu() As String
        Get
            Return Me.kodStatuField
        End Get
        Set (Value As String)
            Me.kodStatuField = value
            Me.RaisePropertyChanged("KodStatu")
        End Set
    End Property
    
    ''' <summary>
    ''' All seven setters share this event, and the event argument carries the property name so
    ''' listeners can tell which part changed.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Fires on every set, even when the new value equals the old one; with no subscribers,
    ''' RaiseEvent does nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
