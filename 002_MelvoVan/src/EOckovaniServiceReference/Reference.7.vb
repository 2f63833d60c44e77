' Defines XML-serializable data classes for a service reference: a response that pairs a Doklad
' payload with a ZpravaOdpoved message, and a document filter that carries date and time bounds,
' paging numbers, patient identifiers and flags. XmlSerializer reads the attributes to map each
' property to an element. Order fixes the element sequence and Namespace picks the XML namespace.
' Every property setter stores the value and then raises PropertyChanged. filtr_doklady_type1
' reuses the whole filter under the same XML type name in a second namespace, and the XmlInclude
' on the base lets the serializer handle it wherever the base type is expected.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace EOckovaniServiceReference
    
    ''' <summary>
    ''' The class-level XmlType namespace qualifies Doklad. ZpravaOdpoved overrides it with its own
    ''' Namespace, so the two child elements end up in different XML namespaces.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class seznam_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As seznam_ockovani_doklad_odpoved_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        ''' <summary>
        ''' Order 0 and 1 put Doklad before ZpravaOdpoved. XmlSerializer rejects a class where some
        ''' elements have Order and others lack it, so any new element here needs an Order too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As seznam_ockovani_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' The event fires after the field is written, so a handler that reads Doklad sees
                ' the new value. It fires even when the assigned value equals the old one.
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent is a no-op when no handler is attached, so setters can run during
            ' deserialization before anyone subscribes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' XmlInclude registers filtr_doklady_type1 with the serializer. Without it, writing a
    ''' filtr_doklady_type1 into a member declared as this base type fails, because the serializer
    ''' would not know the derived type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(filtr_doklady_type1)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class filtr_doklady_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datumOdField As Date
        
        Private casOdField As Date
        
        ''' <summary>
        ''' While this is False, XmlSerializer leaves CasOd out of the XML whatever casOdField
        ''' holds. A caller who assigns CasOd must also set CasOdSpecified to True, or the time is
        ''' silently dropped.
        ''' </summary>
        Private casOdFieldSpecified As Boolean
        
        Private datumDoField As Date
        
        Private casDoField As Date
        
        Private casDoFieldSpecified As Boolean
        
        Private limitField As Integer
        
        Private strankaField As Integer
        
        Private iD_PacientaField As String
        
        Private cP_PacientaField As String
        
        Private obsahField As String
        
        Private vlastniField As Boolean
        
        Private vlastniFieldSpecified As Boolean
        
        Private duvodField As String
        
        Private pouzePocetField As Boolean
        
        ''' <summary>
        ''' DataType date writes only the calendar day, so any time of day in the value is lost.
        ''' DatumOd has no Specified flag, so it is always sent; if never set, it is sent as Date's
        ''' default, the first day of year 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType time writes only the time of day, so the date portion of CasOd has no effect on
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time", Order:=1)>  _
        Public Property CasOd() As Date
            Get
                Return Me.casOdField
            End Get
            Set
                Me.casOdField = value
                Me.RaisePropertyChanged("CasOd")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to CasOd by the
        ''' Specified suffix on the property name, so renaming either side breaks the link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CasOdSpecified() As Boolean
            Get
                Return Me.casOdFieldSpecified
            End Get
            Set
                Me.casOdFieldSpecified = value
                Me.RaisePropertyChanged("CasOdSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' DatumDo has no Specified flag, so like DatumOd it is always emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time", Order:=3)>  _
        Public Property CasDo() As Date
            Get
                Return Me.casDoField
            End Get
            Set
                Me.casDoField = value
                Me.RaisePropertyChanged("CasDo")
            End Set
        End Property
        
        ''' <summary>
        ''' CasDoSpecified works like CasOdSpecified: CasDo is omitted until this is set to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CasDoSpecified() As Boolean
            Get
                Return Me.casDoFieldSpecified
            End Get
            Set
                Me.casDoFieldSpecified = value
                Me.RaisePropertyChanged("CasDoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Limit and Stranka are plain Integers with no Specified flag, so both are always
        ''' serialized, as 0 when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Limit() As Integer
            Get
                Return Me.limitField
            End Get
            Set
                Me.limitField = value
                Me.RaisePropertyChanged("Limit")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Stranka() As Integer
            Get
                Return Me.strankaField
            End Get
            Set
                Me.strankaField = value
                Me.RaisePropertyChanged("Stranka")
            End Set
        End Property
        
        ''' <summary>
        ''' A String property left as Nothing is omitted from the output because no IsNullable is
        ''' set. An empty string still produces an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ID_Pacienta() As String
            Get
                Return Me.iD_PacientaField
            End Get
            Set
                Me.iD_PacientaField = value
                Me.RaisePropertyChanged("ID_Pacienta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property CP_Pacienta() As String
            Get
                Return Me.cP_PacientaField
            End Get
            Set
                Me.cP_PacientaField = value
                Me.RaisePropertyChanged("CP_Pacienta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Obsah() As String
            Get
                Return Me.obsahField
            End Get
            Set
                Me.obsahField = value
                Me.RaisePropertyChanged("Obsah")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Vlastni() As Boolean
            Get
                Return Me.vlastniField
            End Get
            Set
                Me.vlastniField = value
                Me.RaisePropertyChanged("Vlastni")
            End Set
        End Property
        
        ''' <summary>
        ''' Vlastni is optional in the XML only through this flag. Its default of False omits the
        ''' element, so a False value must be paired with VlastniSpecified True to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VlastniSpecified() As Boolean
            Get
                Return Me.vlastniFieldSpecified
            End Get
            Set
                Me.vlastniFieldSpecified = value
                Me.RaisePropertyChanged("VlastniSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Duvod() As String
            Get
                Return Me.duvodField
            End Get
            Set
                Me.duvodField = value
                Me.RaisePropertyChanged("Duvod")
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Vlastni, PouzePocet has no Specified flag, so it is always written, as false
        ''' unless set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property PouzePocet() As Boolean
            Get
                Return Me.pouzePocetField
            End Get
            Set
                Me.pouzePocetField = value
                Me.RaisePropertyChanged("PouzePocet")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' TypeName repeats the base name, so both classes are called filtr_doklady_type in XML and
    ''' differ only in namespace. The class adds no members and inherits every property, its element
    ''' order and change notification from the base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="filtr_doklady_type", [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class filtr_doklady_type1
        Inherits filtr_doklady_type
        
    End Class
    
End Namespace
