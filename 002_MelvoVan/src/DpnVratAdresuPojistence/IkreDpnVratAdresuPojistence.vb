' Defines XML-serializable message classes for one service operation and a WCF client that sends
' them. A caller builds an IkreDpnVratAdresuPojistenceType request, with the header in the
' inherited PozadavekHlavicka and the version in the verzeSluzby attribute.
' IkreDpnVratAdresuPojistencePortTypev1Client wraps that request in a request message, sends it
' over its channel, and returns the IkreDpnVratAdresuPojistenceOdpovedType answer that carries
' OdpovedData. Every property setter stores its value in a private field and raises
' PropertyChanged; derived classes go through an inherited protected RaisePropertyChanged, because
' only the declaring class may raise the event. XmlElement Order values fix the element sequence,
' and XmlInclude lists tell XmlSerializer which concrete types may stand in for the abstract ones.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel
Imports System.Xml
Imports System.Xml.Serialization

Namespace DpnVratAdresuPojistence
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for VysledekKod; the Order on its property puts this element before every
        ''' VysledekDetail item.
        ''' </summary>
        Private vysledekKodField As StatusKodType
        
        ''' <summary>
        ''' Null until set; a null array makes XmlSerializer write no VysledekDetail elements at
        ''' all.
        ''' </summary>
        Private vysledekDetailField() As StatusTypeVysledekDetail
        
        ''' <summary>
        ''' Order 0 puts the result code first; XmlSerializer rejects a type where some elements
        ''' carry Order and others do not, so any new property here needs an Order too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As StatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set
                Me.vysledekKodField = value
                ' Raised even when the new value equals the old one, since no comparison is made;
                ' with no subscribers, RaiseEvent does nothing.
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element on an array property writes each item as a repeated VysledekDetail
        ''' element directly under the status, with no wrapping array element, e.g. two details give
        ''' two sibling elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As StatusTypeVysledekDetail()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so subclasses can notify too; the string must match the property name, or
        ''' listeners that filter by name miss the change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' AnonymousType marks this as a type defined inline inside StatusType's VysledekDetail element
    ''' in the schema, not as a named type; each item pairs a ChybaSubKod with a Popis text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private chybaSubKodField As ChybaSubKodType
        
        Private popisField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ChybaSubKod() As ChybaSubKodType
            Get
                Return Me.chybaSubKodField
            End Get
            Set
                Me.chybaSubKodField = value
                Me.RaisePropertyChanged("ChybaSubKod")
            End Set
        End Property
        
        ''' <summary>
        ''' Written after ChybaSubKod; a null Popis leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Abstract header base that cannot be created directly; the two XmlInclude entries let
    ''' XmlSerializer read and write either the response or the request header wherever this base
    ''' type is declared, naming the concrete class with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private kodSluzbyField As String
        
        ''' <summary>
        ''' DataType token declares the string as xs:token in the schema; Order 0 places KodSluzby
        ''' ahead of subclass elements, because XmlSerializer writes base members before derived
        ''' ones.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType
        
        Private pozadavekInfoField As PozadavekInfoType
        
        Private klientInfoField As KlientInfoType
        
        ''' <summary>
        ''' Order starts again at 0 because derived members come after all inherited ones, so
        ''' PozadavekInfo directly follows KodSluzby, and KlientInfo follows it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set
                Me.pozadavekInfoField = value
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
    ''' Response body for the operation; OdpovedData is written after any elements that
    ''' IkreDpnOdpovedAbstractType contributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratAdresuPojistence:v1")>  _
    Public Class IkreDpnVratAdresuPojistenceOdpovedType
        Inherits IkreDpnOdpovedAbstractType
        
        Private odpovedDataField As IkrDpnVratAdresuPojistenceVystupDataType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnVratAdresuPojistenceVystupDataType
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
    ''' Root of the request hierarchy; both subclasses are listed so that a member typed as this
    ''' base can carry either the abstract request or the concrete request class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratAdresuPojistenceType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private verzeSluzbyField As String
        
        ''' <summary>
        ''' Serialized as an attribute on the request element, not as a child element; the lowercase
        ''' property name becomes the attribute name as it stands.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratAdresuPojistenceType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType
        
        ''' <summary>
        ''' Holds the request header; it is written before any payload that subclasses add.
        ''' </summary>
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
    
    ''' <summary>
    ''' ClientBase owns the channel and opens it on the first call; callers Close the client when
    ''' done, or Abort it once the channel has faulted. Each constructor only forwards its arguments
    ''' to ClientBase.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnVratAdresuPojistencePortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1)
        Implements MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1
        
        ''' <summary>
        ''' Takes the endpoint for this contract from configuration; ClientBase throws if that
        ''' choice cannot be made.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' remoteAddress overrides the address of the named configured endpoint, and that
        ''' endpoint's binding is kept.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone, with no configuration file entry.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Explicit contract implementation, hidden from IntelliSense by EditorBrowsable Advanced;
        ''' it sends the full request message on the channel, and communication or fault exceptions
        ''' reach the caller unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratAdresuPojistence_IkreDpnVratAdresuPojistencePortTypev1_IkreDpnVratAdresuPojistence(ByVal request As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest) As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceResponse Implements MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1.IkreDpnVratAdresuPojistence
            Return MyBase.Channel.IkreDpnVratAdresuPojistence(request)
        End Function
        
        ''' <summary>
        ''' Convenience wrapper: puts the body into a request message, calls the contract method
        ''' above, and returns only the IkreDpnVratAdresuPojistenceOdpoved part of the response.
        ''' </summary>
        Public Function IkreDpnVratAdresuPojistence(ByVal IkreDpnVratAdresuPojistence1 As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceType) As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceOdpovedType
            Dim inValue As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest = New MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest()
            inValue.IkreDpnVratAdresuPojistence = IkreDpnVratAdresuPojistence1
            ' The cast is needed because the contract method is implemented under a different,
            ' longer name and can only be reached through the interface.
            Dim retVal As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceResponse = CType(Me,MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1).IkreDpnVratAdresuPojistence(inValue)
            Return retVal.IkreDpnVratAdresuPojistenceOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratAdresuPojistence_IkreDpnVratAdresuPojistencePortTypev1_IkreDpnVratAdresuPojistenceAsync(ByVal request As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceResponse) Implements MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1.IkreDpnVratAdresuPojistenceAsync
            Return MyBase.Channel.IkreDpnVratAdresuPojistenceAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous wrapper, this returns the whole response message, so callers read
        ''' IkreDpnVratAdresuPojistenceOdpoved from the task result themselves.
        ''' </summary>
        Public Function IkreDpnVratAdresuPojistenceAsync(ByVal IkreDpnVratAdresuPojistence As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceResponse)
            Dim inValue As MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest = New MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest()
            inValue.IkreDpnVratAdresuPojistence = IkreDpnVratAdresuPojistence
            Return CType(Me,MelvoVan.DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1).IkreDpnVratAdresuPojistenceAsync(inValue)
        End Function
    End Class
End Namespace
