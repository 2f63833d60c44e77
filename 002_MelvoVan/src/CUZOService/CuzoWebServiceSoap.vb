' Defines the SOAP service contract for CUZOService: each operation takes one request wrapper
' object and returns one response wrapper object. Every operation comes as a pair, a blocking
' method and a Task-returning method with the same Action, and WCF merges each pair into a single
' operation on the wire. The blocking methods carry the serializer settings: XmlSerializer handles
' messages and faults, and the same five known types are registered on each. Callers reach the
' service through a WCF channel for this contract, whose endpoint configuration must name it by
' its ConfigurationName.
Option Strict On
Option Explicit On


Namespace CUZOService
    
    ''' <summary>
    ''' ConfigurationName is the string that the contract attribute of a client endpoint in the
    ''' application configuration must match. Renaming the interface leaves it unchanged, but
    ''' editing this string breaks lookup of existing endpoint entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://www.sukl.cz/erp/cuzo", ConfigurationName:="CUZOService.CuzoWebServiceSoap")>  _
    Public Interface CuzoWebServiceSoap
        
        ''' <summary>
        ''' The Action value is sent as the SOAP action of the request, and the service uses it to
        ''' tell operations apart, so it must match the service exactly. ReplyAction "*" accepts a
        ''' reply whatever action it carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function SeznamOckovani(ByVal request As MelvoVan.CUZOService.SeznamOckovaniRequest) As MelvoVan.CUZOService.SeznamOckovaniResponse
        
        ''' <summary>
        ''' Sharing the Action "SeznamOckovani" with the blocking method makes WCF treat the two as
        ''' one operation; if either Action changed alone, building the contract description would
        ''' fail. Errors from the exchange surface when the returned Task is awaited.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamOckovani", ReplyAction:="*")>  _
        Function SeznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.SeznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.SeznamOckovaniResponse)
        
        ''' <summary>
        ''' SupportFaults:=true extends XmlSerializer to SOAP fault details as well as to the
        ''' request and response bodies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function NacistZaznamOckovani(ByVal request As MelvoVan.CUZOService.NacistZaznamOckovaniRequest) As MelvoVan.CUZOService.NacistZaznamOckovaniResponse
        
        ''' <summary>
        ''' Awaiting this Task does not block the calling thread while the service replies. Its
        ''' result is the same response wrapper that NacistZaznamOckovani returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistZaznamOckovani", ReplyAction:="*")>  _
        Function NacistZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.NacistZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.NacistZaznamOckovaniResponse)
        
        ''' <summary>
        ''' The ServiceKnownType entries tell the serializer about types that may appear where a
        ''' message member is declared with a more general type. A type missing from this list
        ''' cannot be written or read in such a place.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function PripravitZaznamOckovani(ByVal request As MelvoVan.CUZOService.PripravitZaznamOckovaniRequest) As MelvoVan.CUZOService.PripravitZaznamOckovaniResponse
        
        ''' <summary>
        ''' Carries only the OperationContract attribute; the serializer choice and known types come
        ''' from PripravitZaznamOckovani, the blocking method it is paired with.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitZaznamOckovani", ReplyAction:="*")>  _
        Function PripravitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.PripravitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PripravitZaznamOckovaniResponse)
        
        ''' <summary>
        ''' Each blocking method lists its own known types. A new type that may appear in messages
        ''' must therefore be added to every operation that can carry it, not only to this one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function ZalozitZaznamOckovani(ByVal request As MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest) As MelvoVan.CUZOService.ZalozitZaznamOckovaniResponse
        
        ''' <summary>
        ''' As with every async variant here, the name is the blocking name plus Async and the
        ''' request type is the same; WCF needs both of these to pair the methods.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitZaznamOckovani", ReplyAction:="*")>  _
        Function ZalozitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZalozitZaznamOckovaniResponse)
        
        ''' <summary>
        ''' The call blocks until the reply has been read or the binding's send timeout passes; a
        ''' timeout raises TimeoutException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function ZmenitZaznamOckovani(ByVal request As MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest) As MelvoVan.CUZOService.ZmenitZaznamOckovaniResponse
        
        ''' <summary>
        ''' When the service answers with a SOAP fault, the awaited Task throws FaultException; a
        ''' transport failure throws a CommunicationException instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitZaznamOckovani", ReplyAction:="*")>  _
        Function ZmenitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZmenitZaznamOckovaniResponse)
        
        ''' <summary>
        ''' The request travels as a single wrapper, so fields are added or changed in
        ''' ZrusitZaznamOckovaniRequest, not in this signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function ZrusitZaznamOckovani(ByVal request As MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest) As MelvoVan.CUZOService.ZrusitZaznamOckovaniResponse
        
        ''' <summary>
        ''' Shares the Action "ZrusitZaznamOckovani", and the reply is mapped onto
        ''' ZrusitZaznamOckovaniResponse exactly as for the blocking call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitZaznamOckovani", ReplyAction:="*")>  _
        Function ZrusitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZrusitZaznamOckovaniResponse)
        
        ''' <summary>
        ''' XmlSerializer fills the response wrapper from the reply body and skips elements the type
        ''' does not declare instead of failing. A reply with extra elements therefore still
        ''' completes the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVypisProvedenehoOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function NacistVypisProvedenehoOckovani(ByVal request As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest) As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniResponse
        
        ''' <summary>
        ''' A caller that blocks on the Result of this Task from a thread with a single-threaded
        ''' synchronization context can deadlock if the continuation needs that context.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVypisProvedenehoOckovani", ReplyAction:="*")>  _
        Function NacistVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniResponse)
        
        ''' <summary>
        ''' Every blocking method uses the same attribute set apart from the Action. On the wire the
        ''' methods therefore differ only by action and by their request and response wrapper types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function StahnoutZaznamOckovani(ByVal request As MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest) As MelvoVan.CUZOService.StahnoutZaznamOckovaniResponse
        
        ''' <summary>
        ''' Returns before the reply has arrived; the response wrapper is available only once the
        ''' Task completes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutZaznamOckovani", ReplyAction:="*")>  _
        Function StahnoutZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutZaznamOckovaniResponse)
        
        ''' <summary>
        ''' The order of methods in the interface has no effect on the contract, because each
        ''' operation is identified by its Action, not by its position.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVypisProvedenehoOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function StahnoutVypisProvedenehoOckovani(ByVal request As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest) As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniResponse
        
        ''' <summary>
        ''' Paired with StahnoutVypisProvedenehoOckovani through the shared Action and the Async
        ''' name suffix.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVypisProvedenehoOckovani", ReplyAction:="*")>  _
        Function StahnoutVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniResponse)
        
        ''' <summary>
        ''' Each operation has its own request and response wrapper types, so
        ''' PripravitDavkyOckovaniRequest cannot be sent to another operation even if the fields
        ''' look alike.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitDavkyOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function PripravitDavkyOckovani(ByVal request As MelvoVan.CUZOService.PripravitDavkyOckovaniRequest) As MelvoVan.CUZOService.PripravitDavkyOckovaniResponse
        
        ''' <summary>
        ''' The signature takes no CancellationToken, so a caller can stop waiting for the result
        ''' but cannot stop the exchange itself.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitDavkyOckovani", ReplyAction:="*")>  _
        Function PripravitDavkyOckovaniAsync(ByVal request As MelvoVan.CUZOService.PripravitDavkyOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PripravitDavkyOckovaniResponse)
        
        ''' <summary>
        ''' Action strings are plain names rather than URIs and are compared exactly as given,
        ''' including case.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutDavkyOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function StahnoutDavkyOckovani(ByVal request As MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest) As MelvoVan.CUZOService.StahnoutDavkyOckovaniResponse
        
        ''' <summary>
        ''' An undefined enum value inside the request, such as a cast integer outside the declared
        ''' members, makes XmlSerializer fail while writing the message. The request then never
        ''' reaches the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutDavkyOckovani", ReplyAction:="*")>  _
        Function StahnoutDavkyOckovaniAsync(ByVal request As MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutDavkyOckovaniResponse)
        
        ''' <summary>
        ''' All five known types are listed on every operation. Removing one from a single operation
        ''' affects only that operation's serializer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PrevzitDavkyOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function PrevzitDavkyOckovani(ByVal request As MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest) As MelvoVan.CUZOService.PrevzitDavkyOckovaniResponse
        
        ''' <summary>
        ''' When awaited on a thread with a synchronization context, the caller resumes on that
        ''' context after the reply arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PrevzitDavkyOckovani", ReplyAction:="*")>  _
        Function PrevzitDavkyOckovaniAsync(ByVal request As MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PrevzitDavkyOckovaniResponse)
        
        ''' <summary>
        ''' GetAppInfo, AppPing and AppPingZEP use the same wrapper pattern and attribute set as the
        ''' other operations. A call to any of them goes through the same endpoint, binding and
        ''' serializer settings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function GetAppInfo(ByVal request As MelvoVan.CUZOService.GetAppInfoRequest) As MelvoVan.CUZOService.GetAppInfoResponse
        
        ''' <summary>
        ''' Async counterpart of GetAppInfo under the same Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*")>  _
        Function GetAppInfoAsync(ByVal request As MelvoVan.CUZOService.GetAppInfoRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.GetAppInfoResponse)
        
        ''' <summary>
        ''' Throws FaultException when the service replies with a SOAP fault, and a
        ''' CommunicationException subtype when the endpoint cannot be reached. This lets a caller
        ''' tell a service-side error from a connection failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function AppPing(ByVal request As MelvoVan.CUZOService.AppPingRequest) As MelvoVan.CUZOService.AppPingResponse
        
        ''' <summary>
        ''' Async counterpart of AppPing; it follows the same pairing rule.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*")>  _
        Function AppPingAsync(ByVal request As MelvoVan.CUZOService.AppPingRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.AppPingResponse)
        
        ''' <summary>
        ''' Its Action AppPingZEP differs from AppPing, so the two are separate operations even
        ''' though their wrapper types have parallel names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUZOService.filtr_doklady_type))>  _
        Function AppPingZEP(ByVal request As MelvoVan.CUZOService.AppPingZEPRequest) As MelvoVan.CUZOService.AppPingZEPResponse
        
        ''' <summary>
        ''' Same pairing rules as the other async methods: the Action must stay equal to that of
        ''' AppPingZEP.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*")>  _
        Function AppPingZEPAsync(ByVal request As MelvoVan.CUZOService.AppPingZEPRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.AppPingZEPResponse)
        
    End Interface
    
End Namespace
