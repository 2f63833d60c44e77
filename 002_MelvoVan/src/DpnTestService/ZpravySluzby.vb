' Types of the DpnTestService service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), the service contract, and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnTestService
    
    ''' <summary>
    ''' Name and Namespace set the port type that requests are matched against. The contract name
    ''' contains a hyphen that the VB interface name cannot have. ConfigurationName is the key that
    ''' a client endpoint in configuration must give as its contract for this interface to be used.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnTestServicePortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreDpnTestService:v1", ConfigurationName:="DpnTestService.IkreDpnTestServicePortTypev1")>  _
    Public Interface IkreDpnTestServicePortTypev1
        
        ''' <summary>
        ''' XmlSerializerFormat makes the request and response go through XmlSerializer instead of
        ''' DataContractSerializer, and SupportFaults extends that to SOAP faults. The four
        ''' ServiceKnownType entries register the abstract bases, so that derived instances held in
        ''' fields typed as those bases can be written. ReplyAction "*" accepts a reply with any
        ''' Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnTestService", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnTestService(ByVal request As IkreDpnTestServiceRequest) As IkreDpnTestServiceResponse
        
        ''' <summary>
        ''' This Task-returning twin uses the same Action, and its name is the synchronous name plus
        ''' Async. WCF therefore treats the pair as one operation: callers can block or await, and
        ''' the service sees the same message either way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnTestService", ReplyAction:="*")>  _
        Function IkreDpnTestServiceAsync(ByVal request As IkreDpnTestServiceRequest) As System.Threading.Tasks.Task(Of IkreDpnTestServiceResponse)
    End Interface
    
    ' Same type as DpnVratZamestnavatelePojistence.IkreDpnPozadavekHlavickaType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType

        ''' <summary>
        ''' The request header adds two elements after KodSluzby, which comes from
        ''' IkreHlavickaAbstractType.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType

        Private klientInfoField As KlientInfoType

        ''' <summary>
        ''' Order 0 here does not clash with KodSluzby at Order 0 in the base class, because base
        ''' elements are written first. The wire order is KodSluzby, then PozadavekInfo, then
        ''' KlientInfo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set(ByVal value As PozadavekInfoType)
                ' The setter has no equality check, so assigning the same instance again still
                ' raises PropertyChanged.
                Me.pozadavekInfoField = value
                Me.RaisePropertyChanged("PozadavekInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property KlientInfo() As KlientInfoType
            Get
                Return Me.klientInfoField
            End Get
            Set(ByVal value As KlientInfoType)
                Me.klientInfoField = value
                Me.RaisePropertyChanged("KlientInfo")
            End Set
        End Property
    End Class    
    ' Same type as DpnSpravaIcpe.IkreHlavickaAbstractType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Partial Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The XmlInclude list on this class lets a field declared as this abstract header hold
        ''' either header subclass; the serializer marks which one with an xsi:type attribute. This
        ''' field backs the KodSluzby element, which comes first in both headers.
        ''' </summary>
        Private kodSluzbyField As String
        
        ''' <summary>
        ''' The schema type is xs:token, but the property stays a String, and nothing in this class
        ''' trims or checks the text.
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
        
        ''' <summary>
        ''' VB creates a hidden backing field named PropertyChangedEvent for this event, and
        ''' RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local before the test. If a handler is removed on
            ' another thread between the check and the call, the local copy still holds a
            ' delegate, so Nothing is never invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread before the setter returns. An
                ' exception thrown in a handler therefore comes out of the property assignment.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class    
    ' Same type as DpnNotifikace.KlientInfoType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class KlientInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' TypKlientaType is a value type with no Specified companion, so XmlSerializer always
        ''' writes this element. An instance whose TypKlienta was never set goes out as FO, the
        ''' first enum member.
        ''' </summary>
        Private typKlientaField As TypKlientaType

        Private klientIdField As String

        Private jmenoUzivateleField As String

        Private organizaceInfoField As KlientInfoTypeOrganizaceInfo

        Private identifikatorDatoveSchrankyField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property TypKlienta() As TypKlientaType
            Get
                Return Me.typKlientaField
            End Get
            Set(ByVal value As TypKlientaType)
                Me.typKlientaField = value
                Me.RaisePropertyChanged("TypKlienta")
            End Set
        End Property

        ''' <summary>
        ''' KlientId is declared as xs:token but held as an unchecked String, like KodSluzby.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=1)>
        Public Property KlientId() As String
            Get
                Return Me.klientIdField
            End Get
            Set(ByVal value As String)
                Me.klientIdField = value
                Me.RaisePropertyChanged("KlientId")
            End Set
        End Property

        ''' <summary>
        ''' JmenoUzivatele has no DataType, so it is written as plain xs:string, and a Nothing value
        ''' leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property JmenoUzivatele() As String
            Get
                Return Me.jmenoUzivateleField
            End Get
            Set(ByVal value As String)
                Me.jmenoUzivateleField = value
                Me.RaisePropertyChanged("JmenoUzivatele")
            End Set
        End Property

        ''' <summary>
        ''' This nested object is written as the OrganizaceInfo element's content. Leaving it
        ''' Nothing drops the whole element, including all four of its children.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property OrganizaceInfo() As KlientInfoTypeOrganizaceInfo
            Get
                Return Me.organizaceInfoField
            End Get
            Set(ByVal value As KlientInfoTypeOrganizaceInfo)
                Me.organizaceInfoField = value
                Me.RaisePropertyChanged("OrganizaceInfo")
            End Set
        End Property

        ''' <summary>
        ''' IdentifikatorDatoveSchranky is the last element at Order 4. Adding a member to this
        ''' class needs an explicit Order, because every serialized member here already has one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=4)>
        Public Property IdentifikatorDatoveSchranky() As String
            Get
                Return Me.identifikatorDatoveSchrankyField
            End Get
            Set(ByVal value As String)
                Me.identifikatorDatoveSchrankyField = value
                Me.RaisePropertyChanged("IdentifikatorDatoveSchranky")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This class inherits straight from Object, so it carries its own copy of the notification
        ''' helper instead of sharing one with the header types.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class    
    ' Same type as DpnNotifikace.KlientInfoTypeOrganizaceInfo (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class KlientInfoTypeOrganizaceInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' AnonymousType maps this class to the inline type of the OrganizaceInfo element. It has
        ''' no XML type name of its own and appears only as that element's content.
        ''' </summary>
        Private nazevOrganizaceField As String

        Private iCOField As String

        Private variabilniSymbolField As String

        Private cisloCertifikatuField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property NazevOrganizace() As String
            Get
                Return Me.nazevOrganizaceField
            End Get
            Set(ByVal value As String)
                Me.nazevOrganizaceField = value
                Me.RaisePropertyChanged("NazevOrganizace")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property ICO() As String
            Get
                Return Me.iCOField
            End Get
            Set(ByVal value As String)
                Me.iCOField = value
                Me.RaisePropertyChanged("ICO")
            End Set
        End Property

        ''' <summary>
        ''' The schema type is nonNegativeInteger, but the value is kept as a String. The text
        ''' passes through as given, and nothing here checks that it holds only digits.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=2)>
        Public Property VariabilniSymbol() As String
            Get
                Return Me.variabilniSymbolField
            End Get
            Set(ByVal value As String)
                Me.variabilniSymbolField = value
                Me.RaisePropertyChanged("VariabilniSymbol")
            End Set
        End Property

        ''' <summary>
        ''' CisloCertifikatu is the last element of the organisation block and is written as plain
        ''' xs:string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property CisloCertifikatu() As String
            Get
                Return Me.cisloCertifikatuField
            End Get
            Set(ByVal value As String)
                Me.cisloCertifikatuField = value
                Me.RaisePropertyChanged("CisloCertifikatu")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class    
    ' Same type as DpnVratPodani.OdpovedInfoType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class OdpovedInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type, so Cas is always written. An unset value goes out as
        ''' DateTime.MinValue, which is 0001-01-01T00:00:00.
        ''' </summary>
        Private casField As Date
        
        ''' <summary>
        ''' Status is a reference, so a Nothing value leaves the Status element out of the reply
        ''' information.
        ''' </summary>
        Private statusField As StatusType
        
        ''' <summary>
        ''' PozadavekId and OdpovedId are plain strings with no DataType, so XmlSerializer writes
        ''' them as xs:string without checks.
        ''' </summary>
        Private pozadavekIdField As String
        
        Private odpovedIdField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Cas() As Date
            Get
                Return Me.casField
            End Get
            Set
                Me.casField = value
                Me.RaisePropertyChanged("Cas")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Status() As StatusType
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
                Me.RaisePropertyChanged("Status")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PozadavekId() As String
            Get
                Return Me.pozadavekIdField
            End Get
            Set
                Me.pozadavekIdField = value
                Me.RaisePropertyChanged("PozadavekId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property OdpovedId() As String
            Get
                Return Me.odpovedIdField
            End Get
            Set
                Me.odpovedIdField = value
                Me.RaisePropertyChanged("OdpovedId")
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
    ' Same type as DpnNotifikace.PozadavekInfoType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PozadavekInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' As in OdpovedInfoType, Cas is always written. A request whose time was never set carries
        ''' 0001-01-01T00:00:00.
        ''' </summary>
        Private casField As Date

        Private duvodUcelField As String

        Private popisField As String

        ''' <summary>
        ''' Both channel fields are enums without Specified companions, so both elements are always
        ''' written. For example, leaving VstupniKanalId unset sends PortalIKR, the first
        ''' KanalIdType member.
        ''' </summary>
        Private vstupniKanalIdField As KanalIdType

        Private pozadovanyVystupniKanalIdField As KanalIdType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Cas() As Date
            Get
                Return Me.casField
            End Get
            Set(ByVal value As Date)
                Me.casField = value
                Me.RaisePropertyChanged("Cas")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property DuvodUcel() As String
            Get
                Return Me.duvodUcelField
            End Get
            Set(ByVal value As String)
                Me.duvodUcelField = value
                Me.RaisePropertyChanged("DuvodUcel")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set(ByVal value As String)
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property

        ''' <summary>
        ''' VstupniKanalId is written as the enum member's name, or as the XmlEnum text where one is
        ''' given, at Order 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property VstupniKanalId() As KanalIdType
            Get
                Return Me.vstupniKanalIdField
            End Get
            Set(ByVal value As KanalIdType)
                Me.vstupniKanalIdField = value
                Me.RaisePropertyChanged("VstupniKanalId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property PozadovanyVystupniKanalId() As KanalIdType
            Get
                Return Me.pozadovanyVystupniKanalIdField
            End Get
            Set(ByVal value As KanalIdType)
                Me.pozadovanyVystupniKanalIdField = value
                Me.RaisePropertyChanged("PozadovanyVystupniKanalId")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class    
    ' Same type as DpnVratPodani.StatusType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class StatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' When VysledekKod is never assigned, it holds OK, the first StatusKodType member, and is
        ''' serialized as OK.
        ''' </summary>
        Private vysledekKodField As StatusKodType
        
        ''' <summary>
        ''' The array is written as repeated VysledekDetail elements directly inside Status, with no
        ''' wrapper element. A Nothing array writes no VysledekDetail elements at all.
        ''' </summary>
        Private vysledekDetailField() As StatusTypeVysledekDetail
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As StatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As StatusTypeVysledekDetail()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged. Changing an element
                ' inside the existing array does not notify anyone.
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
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
    ' Same type as DpnSpravaIcpe.StatusTypeVysledekDetail (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ChybaSubKod is always written, and an unset value goes out as PREKROCEN_CAS, the first
        ''' ChybaSubKodType member.
        ''' </summary>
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class    
    ' Same type as DpnPripravPodani.AplikacniStatusKodType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        ''' <summary>
        ''' XmlSerializer writes enum members by name. Renaming a member changes the text on the
        ''' wire, and text in a response that matches no member makes deserialization fail.
        ''' </summary>
        OK
        
        CHYBA
        
        VAROVANI
        
    End Enum    
    ' Same type as DpnPripravPodani.ChybaSubKodType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum ChybaSubKodType
        
        ''' <summary>
        ''' Member order matters: the first member, PREKROCEN_CAS, is the value that any unassigned
        ''' ChybaSubKodType field carries.
        ''' </summary>
        PREKROCEN_CAS
        
        PREKROCEN_SEZNAM
        
        NENI_OPRAVNENI
        
        NEPLATNY_CAS
        
        NEPLATNA_VERZE
        
        NENI_K_DISPOZICI
        
        NEVALIDNI_DATA
        
        APLIKACNI_CHYBA
        
        SPECIFIKACE_V_POPISU
        
    End Enum    
    ' Same type as DpnNotifikace.ItemChoiceType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        ''' <summary>
        ''' IncludeInSchema false keeps this enum out of any exported schema. Its members name the
        ''' elements of a choice, for use with an XmlChoiceIdentifier that records which element a
        ''' choice member held.
        ''' </summary>
        ChybaSubKod
        
        VarovaniSubKod
        
        VysledekSubKod
        
    End Enum    
    ' Same type as DpnPripravPodani.KanalIdType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KanalIdType
        
        ''' <summary>
        ''' PortalIKR is first, so it is the value of every KanalIdType field that was never
        ''' assigned.
        ''' </summary>
        PortalIKR
        
        IKRWS
        
        ePodani
        
        ''' <summary>
        ''' A VB identifier cannot contain a hyphen, so XmlEnum maps ePodatelna to the text
        ''' e-Podatelna in both directions. eVypravna below is handled the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("e-Podatelna")>  _
        ePodatelna
        
        <System.Xml.Serialization.XmlEnumAttribute("e-Vypravna")>  _
        eVypravna
        
        MPSV
        
        B2B
        
        CzechPoint
        
        ISDS
        
        AccessPoint
        
        ZUR
        
        UI3001
        
        PortalWeb
        
        SIP
        
        MIP
        
        ISIM
        
        EVCZ
        
    End Enum    
    ' Same type as DpnNotifikace.StatusKodType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        ''' <summary>
        ''' StatusKodType has only OK and CHYBA. Unlike AplikacniStatusKodType it has no VAROVANI,
        ''' so the text VAROVANI in an element of this type fails to deserialize.
        ''' </summary>
        OK
        
        CHYBA
        
    End Enum    
    ' Same type as DpnPripravPodani.TypKlientaType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum TypKlientaType
        
        ''' <summary>
        ''' FO is first, so it is the value that an unassigned TypKlienta carries and sends.
        ''' </summary>
        FO
        
        PO
        
        OSVC
        
        OVM
        
        PZS
        
        OVM_FO
        
        OVM_PFO
        
    End Enum    
    ''' <summary>
    ''' The test operation's request uses the same bare-body pattern. Its element IkreDpnTestService
    ''' sits in the IkreDpnTestService:v1 namespace rather than the shared message namespaces.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnTestServiceRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnTestService:v1", Order:=0)>  _
        Public IkreDpnTestService As IkreDpnTestServiceType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnTestServiceResponse
        
        ''' <summary>
        ''' The reply's single body element is named after this field. The interface methods return
        ''' it as the result of the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnTestService:v1", Order:=0)>  _
        Public IkreDpnTestServiceOdpoved As IkreDpnTestServiceOdpovedType
    End Class
    
    ''' <summary>
    ''' The elements of IkreDpnOdpovedAbstractType are written before OdpovedData, because
    ''' base-class elements come first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnTestService:v1")>  _
    Public Class IkreDpnTestServiceOdpovedType
        Inherits IkreDpnOdpovedAbstractType
        
        Private odpovedDataField As IkrDpnTestServiceVystupDataType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnTestServiceVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                ' The setter stores the value before notifying, and it raises PropertyChanged even
                ' when the same object is assigned again.
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class
    
    ' xmldsig Signature: the DPN code declares it on requests but never fills it.
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Class SignatureType
    End Class
End Namespace
