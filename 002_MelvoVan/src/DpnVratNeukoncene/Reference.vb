' XML-serializable message types for one service exchange: a request whose PozadavekData carries
' an Icpe and a RodneCislo, and response data holding any number of DpnType records, each nesting
' a PojistenecDpnType and its KontaktType, plus VysledekDetailType for a result detail. Every
' property setter stores the value and then raises PropertyChanged with the property's name, so
' listeners see each assignment, including ones that leave the value unchanged. The abstract bases
' carry the event and raise helper for their derived types and list those types in XmlInclude so
' the serializer can handle them where the base is declared. Element order on the wire follows the
' Order values.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace DpnVratNeukoncene
    
    ''' <summary>
    ''' Request wrapper whose only data is PozadavekData; it uses the inherited RaisePropertyChanged
    ''' of IkreDpnPozadavekAbstractType rather than declaring its own event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnVratNeukonceneDpn:v1")>  _
    Public Class IkreDpnVratNeukonceneDpnDleRcType
        Inherits MelvoVan.DpnVratNeukoncene.IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As MelvoVan.DpnVratNeukoncene.IkrDpnVratNeukonceneDpnDleRcVstupDataType
        
        ''' <summary>
        ''' Once any serialized member of a class sets Order, XmlSerializer requires Order on all of
        ''' them and rejects the type otherwise, so a new property here needs an Order too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As MelvoVan.DpnVratNeukoncene.IkrDpnVratNeukonceneDpnDleRcVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                ' Nothing is stored as is, and XmlSerializer then omits the PozadavekData element
                ' from the output.
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request input data: Icpe is written before RodneCislo because of Order 0 and 1, and both are
    ''' plain strings with no format check in this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnVratNeukonceneDpn:v1")>  _
    Public Class IkrDpnVratNeukonceneDpnDleRcVstupDataType
        Inherits MelvoVan.DpnVratNeukoncene.IkrPozadavekDataAbstractType
        
        Private icpeField As String
        
        Private rodneCisloField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                ' Notification goes through IkrPozadavekDataAbstractType.RaisePropertyChanged,
                ' which does nothing when no handler is attached.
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
    ''' Properties declared as this abstract type accept only the derived types listed in
    ''' XmlInclude; a new derived type must be added here or serializing an instance of it fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MelvoVan.DpnVratNeukoncene.IkrDpnVratNeukonceneDpnDleCislaRozhodnutiVstupDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MelvoVan.DpnVratNeukoncene.IkrDpnVratNeukonceneDpnDleRcVstupDataType)),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekDataAbstractType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Only the event lives here; derived types call RaisePropertyChanged because VB lets only
        ''' the declaring class raise an event directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden backing field VB creates for the event; copying
            ' it to a local first means a handler removed on another thread between the check and
            ' the call cannot leave a null delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Subscribers get Me as sender and the name exactly as passed, so the strings in
                ' the setters must match the property names for data binding to pick them up.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Contact data nested in PojistenecDpnType; it declares its own event and helper because it
    ''' shares no base with the other types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class KontaktType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private telefonField As String
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Person data for one Dpn record: Jmeno, Prijmeni and Titul in that order, then at most one of
    ''' DatumNarozeni or RodneCislo from Item, then Kontakt.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PojistenecDpnType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private jmenoField As String
        
        Private prijmeniField As String
        
        Private titulField As String
        
        Private itemField As Object
        
        Private kontaktField As KontaktType
        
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
        
        ''' <summary>
        ''' The element name follows Item's runtime type: a Date is written as DatumNarozeni in
        ''' xs:date form without the time, so New Date(1980, 5, 1) gives 1980-05-01, while a String
        ''' is written as RodneCislo; on reading, Item receives a Date or a String according to the
        ''' element present, and a value of any other type cannot be serialized.
        ''' </summary>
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
        
        ''' <summary>
        ''' Kontakt is held by reference; changing Telefon on it raises PropertyChanged on the
        ''' KontaktType, not on this object.
        ''' </summary>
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' One Dpn record: CisloRozhodnuti, the PriznakType values SPripadem and AktivniIcpe, then the
    ''' person in PojistenecDpn, serialized in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class DpnType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private cisloRozhodnutiField As String
        
        Private sPripademField As PriznakType
        
        Private aktivniIcpeField As PriznakType
        
        Private pojistenecDpnField As PojistenecDpnType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SPripadem() As PriznakType
            Get
                Return Me.sPripademField
            End Get
            Set
                Me.sPripademField = value
                Me.RaisePropertyChanged("SPripadem")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AktivniIcpe() As PriznakType
            Get
                Return Me.aktivniIcpeField
            End Get
            Set
                Me.aktivniIcpeField = value
                Me.RaisePropertyChanged("AktivniIcpe")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PojistenecDpn() As PojistenecDpnType
            Get
                Return Me.pojistenecDpnField
            End Get
            Set
                Me.pojistenecDpnField = value
                Me.RaisePropertyChanged("PojistenecDpn")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Abstract base for response data; as with the request base, only the derived types named in
    ''' XmlInclude can be serialized where this type is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MelvoVan.DpnVratNeukoncene.IkrDpnVratNeukonceneDpnVystupDataType)),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnVratNeukonceneDpn:v1")>  _
    Public Class IkrDpnVratNeukonceneDpnVystupDataType
        Inherits MelvoVan.DpnVratNeukoncene.IkrOdpovedDataAbstractType
        
        Private dpnField() As DpnType
        
        ''' <summary>
        ''' With an element name on an array property, each record becomes a repeated sibling Dpn
        ''' element with no wrapping element; an array of three gives three Dpn elements in array
        ''' order, and Nothing gives none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Dpn", Order:=0)>  _
        Public Property Dpn() As DpnType()
            Get
                Return Me.dpnField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged; assigning to an element
                ' such as Dpn(0) changes the stored array without any notification.
                Me.dpnField = value
                Me.RaisePropertyChanged("Dpn")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result detail: one sub-code element chosen from three names, followed by Popis.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class VysledekDetailType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private itemField As String
        
        Private itemElementNameField As ItemChoiceType
        
        Private popisField As String
        
        ''' <summary>
        ''' The three element names share the String type, so the type cannot pick the name;
        ''' XmlChoiceIdentifier makes the serializer read ItemElementName to choose ChybaSubKod,
        ''' VarovaniSubKod or VysledekSubKod when writing, and set it to the name found when
        ''' reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this selector out of the XML itself; set it together with Item, because
        ''' an Item set alone is written under whichever name the enum's default value denotes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
