' XmlSerializer data types for a request that carries one RodneCislo string inside a PozadavekData
' element. The outer request type derives from IkreDpnPozadavekAbstractType, and its data type
' derives from a local abstract base that supplies INotifyPropertyChanged. Each setter stores the
' value and then raises PropertyChanged with the property's name. The attributes place the
' concrete types and the abstract base in two different XML namespaces.
Option Strict On
Option Explicit On


Namespace DpnVratZamestnavatelePojistence
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratZamestnavatelePojistence:v1")>  _
    Public Class IkreDpnVratZamestnavatelePojistenceType
        Inherits IkreDpnPozadavekAbstractType
        
        ''' <summary>
        ''' With Order 0, PozadavekData is the first element this type adds after whatever its base
        ''' type serializes.
        ''' </summary>
        Private pozadavekDataField As IkrDpnVratZamestnavatelePojistenceVstupDataType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVratZamestnavatelePojistenceVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                ' Raised after the field is set, so handlers read the new value. It fires even
                ' when the value has not changed.
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratZamestnavatelePojistence:v1")>  _
    Public Class IkrDpnVratZamestnavatelePojistenceVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private rodneCisloField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set
                Me.rodneCisloField = value
                ' The event is raised with a literal name, so renaming the property without
                ' updating this string leaves listeners watching a name that never fires.
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The XmlInclude lets a serializer working with this base type write and read the concrete
    ''' data type, marking it with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratZamestnavatelePojistenceVstupDataType))>  _
    Public MustInherit Class IkrPozadavekDataAbstractType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only derived setters raise the event. With no subscribers, RaiseEvent does
        ''' nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
