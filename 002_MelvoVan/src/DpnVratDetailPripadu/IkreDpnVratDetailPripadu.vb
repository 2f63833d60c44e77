' Defines XML-serializable data types for one service request and for an address.
' IkreDpnVratDetailPripaduType carries its input in PozadavekData, an
' IkrDpnVratDetailPripaduVstupDataType holding the strings CisloRozhodnuti and Icpe, after the
' header elements it inherits. The input class derives from an abstract base that holds no data
' and only supplies PropertyChanged; that base's XmlInclude lets XmlSerializer accept the concrete
' input wherever the base type is declared. AdresaDpnZahrType stands alone and writes seven string
' parts in a fixed element order. Setting any property stores the value and raises PropertyChanged
' with that property's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace DpnVratDetailPripadu
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratDetailPripadu:v1")>  _
    Public Class IkreDpnVratDetailPripaduType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnVratDetailPripaduVstupDataType
        
        ''' <summary>
        ''' Order 0 here still places PozadavekData after every inherited header element, because
        ''' XmlSerializer writes base members first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVratDetailPripaduVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratDetailPripadu:v1")>  _
    Public Class IkrDpnVratDetailPripaduVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Both strings stay null until set, and XmlSerializer omits a null element when writing.
        ''' </summary>
        Private cisloRozhodnutiField As String
        
        Private icpeField As String
        
        ''' <summary>
        ''' CisloRozhodnuti is written before Icpe; swapping the Order values would swap them in the
        ''' output.
        ''' </summary>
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
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shared base for request inputs; its XmlInclude lets a member typed as this base hold an
    ''' IkrDpnVratDetailPripaduVstupDataType, marked with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratDetailPripaduVstupDataType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The only route for subclasses to raise PropertyChanged, since VB lets only the declaring
        ''' class raise an event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' No value restrictions are declared: all seven parts are plain strings, so number parts such
    ''' as CisloPopisne keep leading zeros or letters exactly as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AdresaDpnZahrType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private uliceField As String
        
        Private cisloPopisneField As String
        
        Private cisloOrientacniField As String
        
        Private nazevObceField As String
        
        Private dodatekField As String
        
        Private postovniSmerovaciCisloField As String
        
        Private kodStatuField As String
        
        ''' <summary>
        ''' Orders 0 to 6 give the output sequence Ulice, CisloPopisne, CisloOrientacni, NazevObce,
        ''' Dodatek, PostovniSmerovaciCislo, KodStatu. Null parts are skipped, so an address with
        ''' only NazevObce and KodStatu set writes just those two elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set
                Me.uliceField = value
                Me.RaisePropertyChanged("Ulice")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloPopisne() As String
            Get
                Return Me.cisloPopisneField
            End Get
            Set
                Me.cisloPopisneField = value
                Me.RaisePropertyChanged("CisloPopisne")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Dodatek() As String
            Get
                Return Me.dodatekField
            End Get
            Set
                Me.dodatekField = value
                Me.RaisePropertyChanged("Dodatek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Fires for each set, even if the value did not change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
