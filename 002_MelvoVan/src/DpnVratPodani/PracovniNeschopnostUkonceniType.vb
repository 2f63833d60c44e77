' Adds four elements to PracovniNeschopnostAbstractType: two xs:date values,
' DatumVystaveniUkonceni and DatumNeschopenDo, then a code string KodKonecneDiagnozy, then a
' LekarType in LekarRozhodl. They are written in that order after the inherited elements. Neither
' date has a Specified flag, so both are always written, as 0001-01-01 if never assigned.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PracovniNeschopnostUkonceniType
    Inherits PracovniNeschopnostAbstractType
    
    ''' <summary>
    ''' A Date is a value type and cannot be Nothing, so an unassigned date cannot be told apart
    ''' from a real Date minimum value.
    ''' </summary>
    Private datumVystaveniUkonceniField As Date
    
    Private datumNeschopenDoField As Date
    
    Private kodKonecneDiagnozyField As String
    
    ''' <summary>
    ''' This is stored by reference, and when it is Nothing the element is left out.
    ''' </summary>
    Private lekarRozhodlField As LekarType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVystaveniUkonceni() As Date
        Get
            Return Me.datumVystaveniUkonceniField
        End Get
        Set
            Me.datumVystaveniUkonceniField = value
            ' RaisePropertyChanged is inherited, so this raises the same PropertyChanged event
            ' that the base class properties use.
            Me.RaisePropertyChanged("DatumVystaveniUkonceni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumNeschopenDo() As Date
        Get
            Return Me.datumNeschopenDoField
        End Get
        Set
            Me.datumNeschopenDoField = value
            Me.RaisePropertyChanged("DatumNeschopenDo")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property KodKonecneDiagnozy() As String
        Get
            Return Me.kodKonecneDiagnozyField
        End Get
        Set
            Me.kodKonecneDiagnozyField = value
            Me.RaisePropertyChanged("KodKonecneDiagnozy")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property LekarRozhodl() As LekarType
        Get
            Return Me.lekarRozhodlField
        End Get
        Set
            Me.lekarRozhodlField = value
            Me.RaisePropertyChanged("LekarRozhodl")
        End Set
    End Property
End Class
End Namespace
