' Defines the header and request base types for the service messages, spread across the
' IkrMessageTypes, IkreDpnMessages and IkreNpVratNeukonceneNp XML namespaces. Abstract bases name
' their concrete subtypes with XmlInclude so that XmlSerializer can write and read them through a
' base-typed property using xsi:type. On the request side, IkrPozadavekAbstractType carries the
' verzeSluzby attribute, and IkreDpnPozadavekAbstractType adds a PozadavekHlavicka header built
' from PozadavekInfoType and KlientInfoType. Derived classes notify through their base's protected
' RaisePropertyChanged because they cannot raise the inherited event themselves.
Imports System.Xml.Serialization

Namespace NpVratNeukonceneNp
''' <summary>
''' Common header base holding the service code. The XmlInclude list lets the serializer accept
''' either header subtype wherever this abstract type is declared.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType))>  _
Public MustInherit Class IkreHlavickaAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private kodSluzbyField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)>  _
    Public Property KodSluzby() As String
        Get
            Return Me.kodSluzbyField
        End Get
        Set
            Me.kodSluzbyField = value
            Me.RaisePropertyChanged("KodSluzby")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' XmlSerializer writes inherited members before a derived class's own, so the Order values here
''' rank elements only among this class's members. The resulting sequence is KodSluzby,
''' PozadavekInfo, KlientInfo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
Public Class IkreDpnPozadavekHlavickaType
    Inherits IkreHlavickaAbstractType
    
    Private pozadavekInfoField As PozadavekInfoType
    
    Private klientInfoField As KlientInfoType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekInfo() As PozadavekInfoType
        Get
            Return Me.pozadavekInfoField
        End Get
        Set
            Me.pozadavekInfoField = value
            ' RaisePropertyChanged is inherited from IkreHlavickaAbstractType, so listeners
            ' subscribed on the base event receive this notification.
            Me.RaisePropertyChanged("PozadavekInfo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property KlientInfo() As KlientInfoType
        Get
            Return Me.klientInfoField
        End Get
        Set
            Me.klientInfoField = value
            Me.RaisePropertyChanged("KlientInfo")
        End Set
    End Property
End Class

''' <summary>
''' Response type in the service's own namespace. Its single OdpovedData element follows any
''' elements contributed by the inherited IkreDpnOdpovedAbstractType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
Public Class IkreNpVratNeukonceneNpOdpovedType
    Inherits IkreDpnOdpovedAbstractType
    
    Private odpovedDataField As IkreNpVratNeukonceneNpOdpovedDataType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property OdpovedData() As IkreNpVratNeukonceneNpOdpovedDataType
        Get
            Return Me.odpovedDataField
        End Get
        Set
            Me.odpovedDataField = value
            Me.RaisePropertyChanged("OdpovedData")
        End Set
    End Property
End Class

''' <summary>
''' Root of the request hierarchy. Both concrete request types are listed here as well as on
''' IkreDpnPozadavekAbstractType, so either can be resolved through a property typed as either base.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpDleCislaRozhodnutiType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpDleRcType))>  _
Public MustInherit Class IkrPozadavekAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private verzeSluzbyField As String
    
    ''' <summary>
    ''' Written as an attribute of the request element rather than as a child element. When the
    ''' value is Nothing, the serializer omits the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute>  _
    Public Property verzeSluzby() As String
        Get
            Return Me.verzeSluzbyField
        End Get
        Set
            Me.verzeSluzbyField = value
            Me.RaisePropertyChanged("verzeSluzby")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Adds the request header element in front of the elements declared by each concrete request type,
''' while the version attribute comes from the base.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpDleCislaRozhodnutiType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpDleRcType))>  _
Public MustInherit Class IkreDpnPozadavekAbstractType
    Inherits IkrPozadavekAbstractType
    
    Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
        Get
            Return Me.pozadavekHlavickaField
        End Get
        Set
            Me.pozadavekHlavickaField = value
            Me.RaisePropertyChanged("PozadavekHlavicka")
        End Set
    End Property
End Class

End Namespace
