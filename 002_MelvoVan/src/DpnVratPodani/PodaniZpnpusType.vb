' Extends the request with a stay period and an AdresaDpnZahrType address, written after the
' inherited elements as DatumPobytuOd, DatumPobytuDo and Adresa. DatumPobytuOd is always emitted.
' DatumPobytuDo is optional and controlled by DatumPobytuDoSpecified.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniZpnpusType
    Inherits ZadostAbstractType
    
    ''' <summary>
    ''' This date is never optional, so if it is never assigned it is written as the Date default,
    ''' 0001-01-01.
    ''' </summary>
    Private datumPobytuOdField As Date
    
    Private datumPobytuDoField As Date
    
    ''' <summary>
    ''' XmlSerializer finds this flag by its naming convention. When it is False, DatumPobytuDo is
    ''' left out on writing; on reading, it is set True only if the element was present. Assigning
    ''' DatumPobytuDo alone does not set the flag, so callers must set both.
    ''' </summary>
    Private datumPobytuDoFieldSpecified As Boolean
    
    Private adresaField As AdresaDpnZahrType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumPobytuOd() As Date
        Get
            Return Me.datumPobytuOdField
        End Get
        Set
            Me.datumPobytuOdField = value
            Me.RaisePropertyChanged("DatumPobytuOd")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumPobytuDo() As Date
        Get
            Return Me.datumPobytuDoField
        End Get
        Set
            Me.datumPobytuDoField = value
            Me.RaisePropertyChanged("DatumPobytuDo")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumPobytuDoSpecified() As Boolean
        Get
            Return Me.datumPobytuDoFieldSpecified
        End Get
        Set
            Me.datumPobytuDoFieldSpecified = value
            Me.RaisePropertyChanged("DatumPobytuDoSpecified")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Adresa() As AdresaDpnZahrType
        Get
            Return Me.adresaField
        End Get
        Set
            Me.adresaField = value
            Me.RaisePropertyChanged("Adresa")
        End Set
    End Property
End Class
End Namespace
