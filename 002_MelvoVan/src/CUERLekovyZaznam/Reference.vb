' Classes that XmlSerializer maps to and from the elements of a request document, each keeping its
' values in private fields behind public properties. Every setter stores the new value and then
' raises PropertyChanged with the property's name, with no check for an unchanged value, so
' listeners are notified on every assignment. A request is built by nesting: a
' NacistLekovyZaznamDotazDokladLekarnik carries ID_Dokladu and a Pacient, whose Totoznost holds
' DruhDokladu, CisloDokladu and an optional ROB. The Order values fix element order, and optional
' values are written only when their paired Specified flag is True.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace CUERLekovyZaznam
    
    ''' <summary>
    ''' Wraps a single Totoznost element. Every class here uses the same XmlType namespace, so the
    ''' serializer reads and writes them as one vocabulary; elements of an incoming document in
    ''' another namespace are skipped and leave the properties unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Public Class lz_pacient_doklady_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stays Nothing until assigned. While Nothing, the Totoznost element is left out on
        ''' output, and on input it stays Nothing when the element is absent.
        ''' </summary>
        Private totoznostField As lz_pacient_doklady_dotaz_typeTotoznost
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Totoznost() As lz_pacient_doklady_dotaz_typeTotoznost
            Get
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
                Me.RaisePropertyChanged("Totoznost")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by each setter after the field is written, so a handler that reads the property
        ''' already sees the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden field Visual Basic creates for the event. Copying
            ' it to a local means a handler removed on another thread between the test and the
            ' call cannot turn the call into a null reference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Public Class lz_pacient_doklady_dotaz_typeTotoznost
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' DruhDokladu and CisloDokladu have no Specified flag. Each is written whenever it is not
        ''' Nothing, in Order 0 and then 1.
        ''' </summary>
        Private druhDokladuField As String
        
        Private cisloDokladuField As String
        
        Private rOBField As rob_ztotozneni
        
        ''' <summary>
        ''' Follows the XmlSerializer convention for a member named ROBSpecified. False on output
        ''' omits the ROB element even if ROB was assigned, and on input the serializer sets the
        ''' flag True when a ROB element was read.
        ''' </summary>
        Private rOBFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DruhDokladu() As String
            Get
                Return Me.druhDokladuField
            End Get
            Set
                Me.druhDokladuField = value
                Me.RaisePropertyChanged("DruhDokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloDokladu() As String
            Get
                Return Me.cisloDokladuField
            End Get
            Set
                Me.cisloDokladuField = value
                Me.RaisePropertyChanged("CisloDokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ROB() As rob_ztotozneni
            Get
                Return Me.rOBField
            End Get
            Set
                Me.rOBField = value
                Me.RaisePropertyChanged("ROB")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ROBSpecified() As Boolean
            Get
                Return Me.rOBFieldSpecified
            End Get
            Set
                ' Assigning ROB does not touch this flag, so callers must set both. For example,
                ' ROB assigned but the flag left False yields a Totoznost containing only
                ' DruhDokladu and CisloDokladu.
                Me.rOBFieldSpecified = value
                Me.RaisePropertyChanged("ROBSpecified")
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NacistLekovyZaznamDotazDokladLekarnik)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NacistLekovyZaznamDotazDokladLekar))>  _
    Public Class NacistLekovyZaznamDotazDoklad
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The XmlInclude attributes let a property typed as NacistLekovyZaznamDotazDoklad hold a
        ''' NacistLekovyZaznamDotazDokladLekarnik or a NacistLekovyZaznamDotazDokladLekar. The
        ''' serializer marks such an element with xsi:type and rebuilds the matching subclass on
        ''' input.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' An Integer with no Specified flag is always written, including 0 when it was never set.
        ''' </summary>
        Private pocetZnakuATCField As Integer
        
        Private pocetMesicuField As Integer
        
        ''' <summary>
        ''' Defaults to False, so a PocetMesicu of, say, 6 is not sent until this flag is also set
        ''' True. On input the flag reports whether the element was present, which separates a
        ''' missing value from an explicit 0.
        ''' </summary>
        Private pocetMesicuFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PocetZnakuATC() As Integer
            Get
                Return Me.pocetZnakuATCField
            End Get
            Set
                Me.pocetZnakuATCField = value
                Me.RaisePropertyChanged("PocetZnakuATC")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PocetMesicu() As Integer
            Get
                Return Me.pocetMesicuField
            End Get
            Set
                Me.pocetMesicuField = value
                Me.RaisePropertyChanged("PocetMesicu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PocetMesicuSpecified() As Boolean
            Get
                Return Me.pocetMesicuFieldSpecified
            End Get
            Set
                Me.pocetMesicuFieldSpecified = value
                ' Raised under its own name, so a listener watching PocetMesicu is not told when
                ' only the flag changes.
                Me.RaisePropertyChanged("PocetMesicuSpecified")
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Public Class NacistLekovyZaznamDotazDokladLekarnik
        Inherits NacistLekovyZaznamDotazDoklad
        
        ''' <summary>
        ''' Base-class elements are serialized first: Pristupujici, PocetZnakuATC and PocetMesicu,
        ''' then ID_Dokladu and Pacient. Because of that, these Order values start again from 0
        ''' within this class.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private pacientField As lz_pacient_doklady_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' Uses the Protected RaisePropertyChanged inherited from
                ' NacistLekovyZaznamDotazDoklad, so subscribers to the base class event also
                ' receive changes to the subclass properties.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Pacient() As lz_pacient_doklady_dotaz_type
            Get
                Return Me.pacientField
            End Get
            Set
                ' Replaces the whole patient subtree. Listeners see a single Pacient notification,
                ' not changes to the nested Totoznost values.
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Public Class TotoznostRCType
        Inherits totoznost_type
        
        ''' <summary>
        ''' RC is written after whatever elements totoznost_type serializes. The setter depends on a
        ''' RaisePropertyChanged reachable from totoznost_type, since this class declares none.
        ''' </summary>
        Private rcField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RC() As String
            Get
                Return Me.rcField
            End Get
            Set
                Me.rcField = value
                Me.RaisePropertyChanged("RC")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Public Class TotoznostKodType
        Inherits totoznost_type
        
        ''' <summary>
        ''' Mirrors TotoznostRCType with Kod in place of RC. Both derive from totoznost_type, so a
        ''' value of either class can be used wherever that base type is expected.
        ''' </summary>
        Private kodField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                ' As in the other setters, the event fires even when the same string is assigned
                ' again.
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
    End Class
    
End Namespace
