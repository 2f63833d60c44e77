' Declares the client side of a SOAP contract with five operations: NacistLekovyZaznam,
' OverDuplicity, ZjistitPoznamkyHvlp, GetAppInfo and AppPing. Each is offered as a blocking method
' and as a Task-returning method with the same Action, and the file also declares five enums used
' in the messages. A WCF channel or ClientBase proxy built from the interface sends the request
' object, waits for the reply and returns the matching response object. Messages go through
' XmlSerializer, and no operation declares a fault contract, so service faults reach the caller as
' a plain FaultException with no typed detail. The rob_ztotozneni enum here is a type of its own,
' separate from the same-named enum in CUEPService.
Option Strict On
Option Explicit On


Namespace CUERLekovyZaznam
    
    ''' <summary>
    ''' The contract namespace 201912 differs from the 201704 contract in MelvoVan.CUERService.
    ''' Operations with matching names here, GetAppInfo and AppPing, therefore belong to a separate
    ''' contract. ConfigurationName must equal the contract attribute of a client endpoint in
    ''' configuration, or no endpoint is found for this interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://www.sukl.cz/erp/201912", ConfigurationName:="CUERLekovyZaznam.CUERLekarServiceSoap")>  _
    Public Interface CUERLekarServiceSoap
        
        ''' <summary>
        ''' XmlSerializerFormat makes this operation use XmlSerializer instead of
        ''' DataContractSerializer, and SupportFaults extends that to fault details. The three
        ''' ServiceKnownType entries let the serializer accept zprava_type,
        ''' NacistLekovyZaznamDotazDoklad and arrays of Poznamka wherever a message member is
        ''' declared as a base type or Object. If one of them is removed, content of that type can
        ''' no longer be serialized in this operation's messages.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistLekovyZaznam", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(NacistLekovyZaznamDotazDoklad)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(Poznamka()))>  _
        Function NacistLekovyZaznam(ByVal request As NacistLekovyZaznamRequest) As NacistLekovyZaznamResponse
        
        ''' <summary>
        ''' Shares the Action of NacistLekovyZaznam, so WCF treats the pair as one operation and
        ''' both methods send the same message. The Task completes with the response, or faults with
        ''' the exception the blocking call would have thrown.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistLekovyZaznam", ReplyAction:="*")>  _
        Function NacistLekovyZaznamAsync(ByVal request As NacistLekovyZaznamRequest) As System.Threading.Tasks.Task(Of NacistLekovyZaznamResponse)
        
        ''' <summary>
        ''' The Action string is sent with each request and names the operation, so it must stay
        ''' exactly OverDuplicity. Every blocking method in this interface lists the same three
        ''' known types, so any of these operations can carry those types in its messages.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="OverDuplicity", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(NacistLekovyZaznamDotazDoklad)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(Poznamka()))>  _
        Function OverDuplicity(ByVal request As OverDuplicityRequest) As OverDuplicityResponse
        
        ''' <summary>
        ''' Task form of OverDuplicity. Awaiting it does not hold the calling thread while the reply
        ''' is pending, but the request it sends is the same.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="OverDuplicity", ReplyAction:="*")>  _
        Function OverDuplicityAsync(ByVal request As OverDuplicityRequest) As System.Threading.Tasks.Task(Of OverDuplicityResponse)
        
        ''' <summary>
        ''' Because no FaultContract is listed, a fault from the service surfaces here as an untyped
        ''' FaultException. Callers can read only its reason and code, not a structured detail
        ''' object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZjistitPoznamkyHvlp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(NacistLekovyZaznamDotazDoklad)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(Poznamka()))>  _
        Function ZjistitPoznamkyHvlp(ByVal request As ZjistitPoznamkyHvlpRequest) As ZjistitPoznamkyHvlpResponse
        
        ''' <summary>
        ''' Task form of ZjistitPoznamkyHvlp, bound to the same Action. The signature takes no
        ''' cancellation token, so a pending call ends only with a reply, a fault or the binding's
        ''' timeout.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZjistitPoznamkyHvlp", ReplyAction:="*")>  _
        Function ZjistitPoznamkyHvlpAsync(ByVal request As ZjistitPoznamkyHvlpRequest) As System.Threading.Tasks.Task(Of ZjistitPoznamkyHvlpResponse)
        
        ''' <summary>
        ''' GetAppInfo carries the same serializer settings and known-type list as the data
        ''' operations. Its messages may therefore contain zprava_type,
        ''' NacistLekovyZaznamDotazDoklad or Poznamka arrays wherever a base type is declared.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(NacistLekovyZaznamDotazDoklad)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(Poznamka()))>  _
        Function GetAppInfo(ByVal request As GetAppInfoRequest) As GetAppInfoResponse
        
        ''' <summary>
        ''' Task form of GetAppInfo. As with the blocking method, the GetAppInfoRequest passed must
        ''' be the type declared in this namespace.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*")>  _
        Function GetAppInfoAsync(ByVal request As GetAppInfoRequest) As System.Threading.Tasks.Task(Of GetAppInfoResponse)
        
        ''' <summary>
        ''' The request types of AppPing and GetAppInfo come from this namespace. They cannot be
        ''' passed to the same-named operations of MelvoVan.CUERService.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(NacistLekovyZaznamDotazDoklad)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(Poznamka()))>  _
        Function AppPing(ByVal request As AppPingRequest) As AppPingResponse
        
        ''' <summary>
        ''' Task form of AppPing, the last operation of this contract, with the same Action as the
        ''' blocking method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*")>  _
        Function AppPingAsync(ByVal request As AppPingRequest) As System.Threading.Tasks.Task(Of AppPingResponse)
    End Interface
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"),  _
     System.SerializableAttribute()>  _
    Public Enum PoznamkaTyp
        
        '''<remarks/>
        EM
        
        '''<remarks/>
        DHPC
        
        '''<remarks/>
        DI
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"),  _
     System.SerializableAttribute()>  _
    Public Enum jednotka
        
        '''<remarks/>
        g
        
        '''<remarks/>
        ks
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"),  _
     System.SerializableAttribute()>  _
    Public Enum rob_ztotozneni
        
        '''<remarks/>
        ECD
        
        '''<remarks/>
        JPDN
        
        '''<remarks/>
        JPDNA
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"),  _
     System.SerializableAttribute()>  _
    Public Enum Priorita
        
        '''<remarks/>
        Vysoka
        
        '''<remarks/>
        Stredni
        
        '''<remarks/>
        Nizka
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"),  _
     System.SerializableAttribute()>  _
    Public Enum Role
        
        '''<remarks/>
        Lekar
        
        '''<remarks/>
        Lekarnik
        
        '''<remarks/>
        Pacient
    End Enum
    
End Namespace
