' Forms the common request layer between PodaniAbstractType and the four Podani types named in its
' XmlInclude list; this class cannot be created directly. It adds the insured person, the
' requesting doctor, an issue date, a reason string and any number of attachments. These are
' written after the three base elements and before each subclass's own elements. Listing the
' subclasses here as well as in the base lets the serializer resolve xsi:type for properties typed
' as this class.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZuspvyType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZpnpusType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusuType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusouType))>  _
Public MustInherit Class ZadostAbstractType
    Inherits PodaniAbstractType
    
    Private pojistenecField As PojistenecDpnType
    
    Private lekarZazadalField As LekarType
    
    ''' <summary>
    ''' This is always written as an xs:date; because it has no Specified flag, an unset value
    ''' appears as 0001-01-01.
    ''' </summary>
    Private datumVystaveniField As Date
    
    Private duvodZadostiField As String
    
    ''' <summary>
    ''' The array is written as repeated Priloha elements with no wrapping element, and Nothing or
    ''' an empty array writes none. Changing an item of the array in place raises no
    ''' PropertyChanged; only assigning a new array does.
    ''' </summary>
    Private prilohaField() As PrilohaZadostiType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Pojistenec() As PojistenecDpnType
        Get
            Return Me.pojistenecField
        End Get
        Set
            Me.pojistenecField = value
            Me.RaisePropertyChanged("Pojistenec")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property LekarZazadal() As LekarType
        Get
            Return Me.lekarZazadalField
        End Get
        Set
            Me.lekarZazadalField = value
            Me.RaisePropertyChanged("LekarZazadal")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
    Public Property DatumVystaveni() As Date
        Get
            Return Me.datumVystaveniField
        End Get
        Set
            Me.datumVystaveniField = value
            Me.RaisePropertyChanged("DatumVystaveni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property DuvodZadosti() As String
        Get
            Return Me.duvodZadostiField
        End Get
        Set
            Me.duvodZadostiField = value
            Me.RaisePropertyChanged("DuvodZadosti")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Priloha", Order:=4)>  _
    Public Property Priloha() As PrilohaZadostiType()
        Get
            Return Me.prilohaField
        End Get
        Set
            Me.prilohaField = value
            Me.RaisePropertyChanged("Priloha")
        End Set
    End Property
End Class
End Namespace
