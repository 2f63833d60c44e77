' Declares a SOAP client contract of eighteen operations, each with a blocking method and a
' Task-returning method that share one Action, plus one enum from the XML Signature namespace. A
' WCF channel or ClientBase proxy built from CUERLekar sends the request object that has the
' operation's name, such as SeznamPredpisu, and returns the matching Response type. Every blocking
' method uses XmlSerializer, lists zprava_type as a known type and declares a fault contract whose
' detail is chyba_type, so service errors arrive as FaultException(Of chyba_type). The
' ItemsChoiceType enum at the end duplicates the one in CUEPService but is a separate type.
Option Strict On
Option Explicit On


Namespace CUERService
    
    ''' <summary>
    ''' ConfigurationName must match the contract attribute of a client endpoint in configuration,
    ''' or creating a client for this interface finds no endpoint. The contract namespace binds
    ''' every request and response element to this contract, so messages built for
    ''' CUERLekarServiceSoap cannot be sent through it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://www.sukl.cz/erp/201704", ConfigurationName:="CUERService.CUERLekar")>  _
    Public Interface CUERLekar
        
        ''' <summary>
        ''' A SOAP fault whose detail element is named Chyba is read into chyba_type and thrown as
        ''' FaultException(Of chyba_type). A caller catches that type and reads Detail to get the
        ''' service's error data. The fault's Action is the same text as the operation's Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPredpisu", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="SeznamPredpisu", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function SeznamPredpisu(ByVal request As MelvoVan.CUERService.SeznamPredpisu) As MelvoVan.CUERService.SeznamPredpisuResponse
        
        ''' <summary>
        ''' Task form of SeznamPredpisu. A Chyba fault appears when the Task is awaited, as the same
        ''' FaultException(Of chyba_type) the blocking call throws, because the pair is one
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPredpisu", ReplyAction:="*")>  _
        Function SeznamPredpisuAsync(ByVal request As MelvoVan.CUERService.SeznamPredpisu) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.SeznamPredpisuResponse)
        
        ''' <summary>
        ''' Known type zprava_type lets XmlSerializer write and read that type where a message
        ''' member is declared more generally. It is listed on each blocking method separately, so
        ''' removing it from one method changes only that method's operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemVydeji", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="NacistInformaceOZrusenemVydeji", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function NacistInformaceOZrusenemVydeji(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemVydeji) As MelvoVan.CUERService.NacistInformaceOZrusenemVydejiResponse
        
        ''' <summary>
        ''' Task form of NacistInformaceOZrusenemVydeji, carrying the same request object and
        ''' Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemVydeji", ReplyAction:="*")>  _
        Function NacistInformaceOZrusenemVydejiAsync(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemVydeji) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistInformaceOZrusenemVydejiResponse)
        
        ''' <summary>
        ''' GetAppInfo here takes MelvoVan.CUERService.GetAppInfo. This is not the
        ''' GetAppInfoRequest of MelvoVan.CUERLekovyZaznam, which uses another contract namespace.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="GetAppInfo", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function GetAppInfo(ByVal request As MelvoVan.CUERService.GetAppInfo) As MelvoVan.CUERService.GetAppInfoResponse
        
        ''' <summary>
        ''' Task form of GetAppInfo, returning a Task of this namespace's GetAppInfoResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*")>  _
        Function GetAppInfoAsync(ByVal request As MelvoVan.CUERService.GetAppInfo) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.GetAppInfoResponse)
        
        ''' <summary>
        ''' NacistInformaceOZrusenemPredpisu and NacistInformaceOZrusenemVydeji differ only in their
        ''' last word, and each has its own Action and request type. The request type passed decides
        ''' which operation is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemPredpisu", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="NacistInformaceOZrusenemPredpisu", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function NacistInformaceOZrusenemPredpisu(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu) As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisuResponse
        
        ''' <summary>
        ''' Task form of NacistInformaceOZrusenemPredpisu. Besides a typed fault, the awaited Task
        ''' can also fault with communication or timeout exceptions from the channel, and those
        ''' carry no chyba_type detail.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemPredpisu", ReplyAction:="*")>  _
        Function NacistInformaceOZrusenemPredpisuAsync(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistInformaceOZrusenemPredpisuResponse)
        
        ''' <summary>
        ''' The fault Name Chyba must match the detail element the service sends. If it does not,
        ''' the fault is delivered as an untyped FaultException instead of FaultException(Of
        ''' chyba_type), and handlers that catch only the typed form miss it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistCiselnikChyb", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="NacistCiselnikChyb", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function NacistCiselnikChyb(ByVal request As MelvoVan.CUERService.NacistCiselnikChyb) As MelvoVan.CUERService.NacistCiselnikChybResponse
        
        ''' <summary>
        ''' Task form of NacistCiselnikChyb.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistCiselnikChyb", ReplyAction:="*")>  _
        Function NacistCiselnikChybAsync(ByVal request As MelvoVan.CUERService.NacistCiselnikChyb) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistCiselnikChybResponse)
        
        ''' <summary>
        ''' ZrusitPredpis, ZalozitPredpis and ZmenitPredpis are three separate operations, each with
        ''' its own Action and request type. The request object passed decides which of them the
        ''' message names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitPredpis", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="ZrusitPredpis", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function ZrusitPredpis(ByVal request As MelvoVan.CUERService.ZrusitPredpis) As MelvoVan.CUERService.ZrusitPredpisResponse
        
        ''' <summary>
        ''' Task form of ZrusitPredpis. The Task completes once the reply has arrived and been
        ''' deserialized into ZrusitPredpisResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitPredpis", ReplyAction:="*")>  _
        Function ZrusitPredpisAsync(ByVal request As MelvoVan.CUERService.ZrusitPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZrusitPredpisResponse)
        
        ''' <summary>
        ''' As on every operation here, ReplyAction "*" means the contract fixes no action name for
        ''' the reply message. Only the request Action, NacistPredpis, identifies the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistPredpis", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="NacistPredpis", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function NacistPredpis(ByVal request As MelvoVan.CUERService.NacistPredpis) As MelvoVan.CUERService.NacistPredpisResponse
        
        ''' <summary>
        ''' Task form of NacistPredpis.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistPredpis", ReplyAction:="*")>  _
        Function NacistPredpisAsync(ByVal request As MelvoVan.CUERService.NacistPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistPredpisResponse)
        
        ''' <summary>
        ''' PrevzitVydejePredepisujiciho is one of four operations ending in VydejePredepisujiciho
        ''' or VydejuPredepisujiciho. Each has its own Action and request type; they are not
        ''' overloads of one another.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PrevzitVydejePredepisujiciho", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="PrevzitVydejePredepisujiciho", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function PrevzitVydejePredepisujiciho(ByVal request As MelvoVan.CUERService.PrevzitVydejePredepisujiciho) As MelvoVan.CUERService.PrevzitVydejePredepisujicihoResponse
        
        ''' <summary>
        ''' Task form of PrevzitVydejePredepisujiciho.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PrevzitVydejePredepisujiciho", ReplyAction:="*")>  _
        Function PrevzitVydejePredepisujicihoAsync(ByVal request As MelvoVan.CUERService.PrevzitVydejePredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.PrevzitVydejePredepisujicihoResponse)
        
        ''' <summary>
        ''' AppPing here takes the CUERService AppPing request; the AppPingRequest of
        ''' CUERLekovyZaznam does not compile against it. AppPingZEP is a different operation with
        ''' its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="AppPing", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function AppPing(ByVal request As MelvoVan.CUERService.AppPing) As MelvoVan.CUERService.AppPingResponse
        
        ''' <summary>
        ''' Task form of AppPing; its Task yields the AppPingResponse of this namespace.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*")>  _
        Function AppPingAsync(ByVal request As MelvoVan.CUERService.AppPing) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.AppPingResponse)
        
        ''' <summary>
        ''' When the service replies with a Chyba fault, no ZalozitPredpisResponse is returned. The
        ''' blocking call throws FaultException(Of chyba_type) instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitPredpis", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="ZalozitPredpis", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function ZalozitPredpis(ByVal request As MelvoVan.CUERService.ZalozitPredpis) As MelvoVan.CUERService.ZalozitPredpisResponse
        
        ''' <summary>
        ''' Task form of ZalozitPredpis.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitPredpis", ReplyAction:="*")>  _
        Function ZalozitPredpisAsync(ByVal request As MelvoVan.CUERService.ZalozitPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZalozitPredpisResponse)
        
        ''' <summary>
        ''' Without XmlSerializerFormat, WCF would fall back to DataContractSerializer for this
        ''' operation. That serializer ignores XmlSerializer attributes such as XmlType and XmlEnum.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVerze", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="NacistVerze", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function NacistVerze(ByVal request As MelvoVan.CUERService.NacistVerze) As MelvoVan.CUERService.NacistVerzeResponse
        
        ''' <summary>
        ''' Task form of NacistVerze.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVerze", ReplyAction:="*")>  _
        Function NacistVerzeAsync(ByVal request As MelvoVan.CUERService.NacistVerze) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistVerzeResponse)
        
        ''' <summary>
        ''' The Action text, identical to the method name as on every operation in this interface,
        ''' is sent with each request. Changing the string changes which operation the message
        ''' names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitVydejePredepisujiciho", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="PripravitVydejePredepisujiciho", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function PripravitVydejePredepisujiciho(ByVal request As MelvoVan.CUERService.PripravitVydejePredepisujiciho) As MelvoVan.CUERService.PripravitVydejePredepisujicihoResponse
        
        ''' <summary>
        ''' Task form of PripravitVydejePredepisujiciho.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitVydejePredepisujiciho", ReplyAction:="*")>  _
        Function PripravitVydejePredepisujicihoAsync(ByVal request As MelvoVan.CUERService.PripravitVydejePredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.PripravitVydejePredepisujicihoResponse)
        
        ''' <summary>
        ''' SeznamVydejuPredepisujiciho is spelled with Vydeju, unlike the three Vydeje operations
        ''' near it. The Action and the type names must keep that exact spelling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamVydejuPredepisujiciho", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="SeznamVydejuPredepisujiciho", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function SeznamVydejuPredepisujiciho(ByVal request As MelvoVan.CUERService.SeznamVydejuPredepisujiciho) As MelvoVan.CUERService.SeznamVydejuPredepisujicihoResponse
        
        ''' <summary>
        ''' Task form of SeznamVydejuPredepisujiciho.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamVydejuPredepisujiciho", ReplyAction:="*")>  _
        Function SeznamVydejuPredepisujicihoAsync(ByVal request As MelvoVan.CUERService.SeznamVydejuPredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.SeznamVydejuPredepisujicihoResponse)
        
        ''' <summary>
        ''' The blocking NacistVydej holds the calling thread until the reply, a fault or the
        ''' binding's send timeout.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVydej", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="NacistVydej", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function NacistVydej(ByVal request As MelvoVan.CUERService.NacistVydej) As MelvoVan.CUERService.NacistVydejResponse
        
        ''' <summary>
        ''' Task form of NacistVydej. It suits callers that must not block, since the blocking form
        ''' holds the thread for the whole round trip.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVydej", ReplyAction:="*")>  _
        Function NacistVydejAsync(ByVal request As MelvoVan.CUERService.NacistVydej) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistVydejResponse)
        
        ''' <summary>
        ''' AppPingZEP has its own Action, separate from AppPing, and its own request and response
        ''' types, though both declare the same Chyba fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="AppPingZEP", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function AppPingZEP(ByVal request As MelvoVan.CUERService.AppPingZEP) As MelvoVan.CUERService.AppPingZEPResponse
        
        ''' <summary>
        ''' Task form of AppPingZEP.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*")>  _
        Function AppPingZEPAsync(ByVal request As MelvoVan.CUERService.AppPingZEP) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.AppPingZEPResponse)
        
        ''' <summary>
        ''' Nothing in this signature limits the size of the reply. A reply larger than the
        ''' binding's maximum received message size fails with a communication exception before any
        ''' response object exists.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVydejePredepisujiciho", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="StahnoutVydejePredepisujiciho", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function StahnoutVydejePredepisujiciho(ByVal request As MelvoVan.CUERService.StahnoutVydejePredepisujiciho) As MelvoVan.CUERService.StahnoutVydejePredepisujicihoResponse
        
        ''' <summary>
        ''' Task form of StahnoutVydejePredepisujiciho.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVydejePredepisujiciho", ReplyAction:="*")>  _
        Function StahnoutVydejePredepisujicihoAsync(ByVal request As MelvoVan.CUERService.StahnoutVydejePredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.StahnoutVydejePredepisujicihoResponse)
        
        ''' <summary>
        ''' The same message-size limit applies to StahnoutPruvodku. Its whole reply is read and
        ''' deserialized into StahnoutPruvodkuResponse before the method returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutPruvodku", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="StahnoutPruvodku", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function StahnoutPruvodku(ByVal request As MelvoVan.CUERService.StahnoutPruvodku) As MelvoVan.CUERService.StahnoutPruvodkuResponse
        
        ''' <summary>
        ''' Task form of StahnoutPruvodku.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutPruvodku", ReplyAction:="*")>  _
        Function StahnoutPruvodkuAsync(ByVal request As MelvoVan.CUERService.StahnoutPruvodku) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.StahnoutPruvodkuResponse)
        
        ''' <summary>
        ''' ZmenitPredpis, the last operation of the contract, keeps the same pattern: fault
        ''' contract Chyba with Action ZmenitPredpis, XmlSerializer format, and zprava_type as a
        ''' known type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitPredpis", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(MelvoVan.CUERService.chyba_type), Action:="ZmenitPredpis", Name:="Chyba"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(MelvoVan.CUERService.zprava_type))>  _
        Function ZmenitPredpis(ByVal request As MelvoVan.CUERService.ZmenitPredpis) As MelvoVan.CUERService.ZmenitPredpisResponse
        
        ''' <summary>
        ''' Task form of ZmenitPredpis. Like every Task method here, it carries only the
        ''' OperationContract attribute, with the same Action as its blocking twin.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitPredpis", ReplyAction:="*")>  _
        Function ZmenitPredpisAsync(ByVal request As MelvoVan.CUERService.ZmenitPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZmenitPredpisResponse)
    End Interface
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false),  _
     System.SerializableAttribute()>  _
    Public Enum ItemsChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        [Item]
        
        '''<remarks/>
        X509CRL
        
        '''<remarks/>
        X509Certificate
        
        '''<remarks/>
        X509IssuerSerial
        
        '''<remarks/>
        X509SKI
        
        '''<remarks/>
        X509SubjectName
    End Enum
    
End Namespace
