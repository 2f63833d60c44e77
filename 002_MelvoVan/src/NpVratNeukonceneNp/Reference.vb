' Defines XML-serializable data classes for a request that carries two string values, plus a
' contact record, for use with XmlSerializer. Each property setter stores the value and then
' raises PropertyChanged by name, so bound views refresh. The abstract base supplies that event to
' the request data types, while KontaktType declares its own. XmlElement Order fixes the element
' sequence on the wire, and XmlInclude on the base lets the serializer emit the derived classes
' wherever the base type is declared.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace NpVratNeukonceneNp
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
    Partial Public Class IkreNpVratNeukonceneNpDleRcType
        Inherits IkreDpnPozadavekAbstractType
        
        ''' <summary>
        ''' Holds the request payload. XmlSerializer writes it after whatever members the base type
        ''' contributes.
        ''' </summary>
        Private pozadavekDataField As IkreNpVratNeukonceneNpDleRcDataType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpVratNeukonceneNpDleRcDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                ' The event is raised on every assignment, even when the new value equals the old
                ' one, so listeners may see repeated notifications.
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
    Public Class IkreNpVratNeukonceneNpDleRcDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private icpeField As String
        
        Private rodneCisloField As String
        
        ''' <summary>
        ''' XmlSerializer requires Order on all of a type's elements or on none, so a property added
        ''' here must also carry an Order, the next being 2.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlInclude registers both listed data types, so a member declared as this abstract base can
    ''' be serialized with an xsi:type naming the concrete class. A new derived type must be listed
    ''' here too, or serialization of it fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpDleCislaRozhodnutiDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpDleRcDataType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setting properties before any
        ''' binding raises no error.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Does not derive from the abstract base and belongs to a different XML namespace, so it
    ''' declares its own change notification below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class KontaktType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private telefonField As String
        
        Private emailField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places Email after Telefon. Either value may be Nothing, in which case
        ''' XmlSerializer omits that element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
