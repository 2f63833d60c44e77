' Identifies an insured person for XML exchange by first name, surname, title, one identifying
' item and an optional contact. The Item property is an XML choice between DatumNarozeni and
' RodneCislo, both with Order 3. The serializer picks the element name from the runtime type of
' the stored object, and on reading it picks the object type from the element name. Each setter
' raises PropertyChanged under its property name.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PojistenecDpnType
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private jmenoField As String
    
    Private prijmeniField As String
    
    Private titulField As String
    
    ''' <summary>
    ''' Item must hold a Date, a String or Nothing. A Date is written as DatumNarozeni with only its
    ''' day part, a String as RodneCislo, and an object of any other type makes serialization fail.
    ''' For example, assigning the Date 2020-01-05 produces a DatumNarozeni element with text
    ''' 2020-01-05, while assigning any String produces a RodneCislo element.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' This nested element is optional; when it is Nothing, no Kontakt element is written.
    ''' </summary>
    Private kontaktField As KontaktType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Jmeno() As String
        Get
            Return Me.jmenoField
        End Get
        Set
            Me.jmenoField = value
            Me.RaisePropertyChanged("Jmeno")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Prijmeni() As String
        Get
            Return Me.prijmeniField
        End Get
        Set
            Me.prijmeniField = value
            Me.RaisePropertyChanged("Prijmeni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Titul() As String
        Get
            Return Me.titulField
        End Get
        Set
            Me.titulField = value
            Me.RaisePropertyChanged("Titul")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("DatumNarozeni", GetType(Date), DataType:="date", Order:=3),  _
     System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=3)>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
            Me.RaisePropertyChanged("Item")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Kontakt() As KontaktType
        Get
            Return Me.kontaktField
        End Get
        Set
            Me.kontaktField = value
            Me.RaisePropertyChanged("Kontakt")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
