' Extends the seven address elements of AdresaDpnType with an optional validity period, PlatnostOd
' and PlatnostDo, written as xs:date after the inherited address elements. The base type names
' this class in XmlInclude, so an instance can be placed in any AdresaDpnType property and is
' serialized with an xsi:type marker.
Namespace DpnVratPodani
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class ZmenaMistaPobytuType
    Inherits AdresaDpnType
    
    Private platnostOdField As Date
    
    ''' <summary>
    ''' Each date has its own Specified flag, so either bound can be left out on its own. The flags
    ''' start False, so both dates stay out of the XML until the caller sets them True.
    ''' </summary>
    Private platnostOdFieldSpecified As Boolean
    
    Private platnostDoField As Date
    
    Private platnostDoFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property PlatnostOd() As Date
        Get
            Return Me.platnostOdField
        End Get
        Set
            Me.platnostOdField = value
            ' This uses the protected RaisePropertyChanged of AdresaDpnType, so subscribers to the
            ' base event see these changes as well.
            Me.RaisePropertyChanged("PlatnostOd")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PlatnostOdSpecified() As Boolean
        Get
            Return Me.platnostOdFieldSpecified
        End Get
        Set
            Me.platnostOdFieldSpecified = value
            Me.RaisePropertyChanged("PlatnostOdSpecified")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property PlatnostDo() As Date
        Get
            Return Me.platnostDoField
        End Get
        Set
            Me.platnostDoField = value
            Me.RaisePropertyChanged("PlatnostDo")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PlatnostDoSpecified() As Boolean
        Get
            Return Me.platnostDoFieldSpecified
        End Get
        Set
            Me.platnostDoFieldSpecified = value
            Me.RaisePropertyChanged("PlatnostDoSpecified")
        End Set
    End Property
End Class
End Namespace
