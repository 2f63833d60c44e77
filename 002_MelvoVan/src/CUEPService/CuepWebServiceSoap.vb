' Declares a WCF service contract for a SOAP web service with 33 operations, each offered as a
' blocking method and as a Task-returning method that share one Action. A channel or proxy built
' on this interface carries each call as one request object and turns the reply into one response
' object. Messages are read and written with XmlSerializer instead of the default
' DataContractSerializer. Every synchronous operation registers the same four known types so those
' types can be handled inside the messages. The contract is tied to endpoint settings through its
' ConfigurationName.
Option Strict Off
Option Explicit On

Imports System

Namespace CUEPService
    
    ''' <summary>
    ''' The contract Namespace sets the XML namespace for all of its messages and must match what
    ''' the service expects, or the service will not recognise the requests. ConfigurationName is
    ''' the contract name that a client endpoint in configuration must give; renaming it without
    ''' changing the configuration means the endpoint can no longer be found. GeneratedCode marks
    ''' the interface as tool output, so hand edits are overwritten if it is regenerated from the
    ''' service description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://www.sukl.cz/erp/cuep", ConfigurationName:="CUEPService.CuepWebServiceSoap")>  _
    Public Interface CuepWebServiceSoap
        
        ''' <summary>
        ''' AppPing is sent with the SOAP action AppPing. WCF services route incoming messages to
        ''' operations by Action by default, so this exact, case-sensitive string must stay in step
        ''' with the service. ReplyAction * lets the client accept a reply whatever action it
        ''' carries. XmlSerializerFormat switches the operation to XmlSerializer, and SupportFaults
        ''' makes fault details use it too. The four ServiceKnownType entries let XmlSerializer
        ''' handle those types where a base type or Object is declared. The same four appear on
        ''' every synchronous operation here, so a new derived type must be added to each of them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function AppPing(ByVal request As AppPingRequest) As AppPingResponse
        
        ''' <summary>
        ''' Task-based twin of AppPing. Because it uses the same Action and the sync name plus an
        ''' Async suffix, WCF merges the two into one operation rather than building two operations
        ''' that compete for one action. It declares no serializer or known-type attributes of its
        ''' own. It returns at once, and a fault or timeout only surfaces when the Task is awaited.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*")>  _
        Function AppPingAsync(ByVal request As AppPingRequest) As System.Threading.Tasks.Task(Of AppPingResponse)
        
        ''' <summary>
        ''' Same shape as AppPing, but it has its own action, request and response. The synchronous
        ''' call blocks the calling thread until the reply arrives or the binding's send timeout
        ''' runs out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function AppPingZEP(ByVal request As AppPingZEPRequest) As AppPingZEPResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*")>  _
        Function AppPingZEPAsync(ByVal request As AppPingZEPRequest) As System.Threading.Tasks.Task(Of AppPingZEPResponse)
        
        ''' <summary>
        ''' The XML sent and read for NacistPoukaz is shaped by NacistPoukazRequest and
        ''' NacistPoukazResponse, so changing either type changes the wire format for this
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistPoukaz", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function NacistPoukaz(ByVal request As NacistPoukazRequest) As NacistPoukazResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistPoukaz", ReplyAction:="*")>  _
        Function NacistPoukazAsync(ByVal request As NacistPoukazRequest) As System.Threading.Tasks.Task(Of NacistPoukazResponse)
        
        ''' <summary>
        ''' Action ZalozitPoukaz. When the service answers with a SOAP fault, the caller gets a
        ''' FaultException instead of a response object, so callers need an exception path as well
        ''' as a result path.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitPoukaz", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZalozitPoukaz(ByVal request As ZalozitPoukazRequest) As ZalozitPoukazResponse
        
        ''' <summary>
        ''' Shares Action ZalozitPoukaz with the method above. Renaming either method other than by
        ''' the Async suffix breaks the pairing and leaves two operations with one action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitPoukaz", ReplyAction:="*")>  _
        Function ZalozitPoukazAsync(ByVal request As ZalozitPoukazRequest) As System.Threading.Tasks.Task(Of ZalozitPoukazResponse)
        
        ''' <summary>
        ''' Action ZmenitPoukaz, a two-way exchange. The method returns only when a reply or fault
        ''' comes back. A dropped connection therefore shows up as a communication or timeout
        ''' exception, not as a Nothing response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitPoukaz", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZmenitPoukaz(ByVal request As ZmenitPoukazRequest) As ZmenitPoukazResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitPoukaz", ReplyAction:="*")>  _
        Function ZmenitPoukazAsync(ByVal request As ZmenitPoukazRequest) As System.Threading.Tasks.Task(Of ZmenitPoukazResponse)
        
        ''' <summary>
        ''' Action ZrusitPoukaz. With ReplyAction * the reply's action header is not checked. Only
        ''' whether the body can be read as ZrusitPoukazResponse decides whether the call succeeds.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitPoukaz", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZrusitPoukaz(ByVal request As ZrusitPoukazRequest) As ZrusitPoukazResponse
        
        ''' <summary>
        ''' The Task completes with the deserialized response. Awaiting it rethrows any fault, so
        ''' the exception handler must wrap the await and not just the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitPoukaz", ReplyAction:="*")>  _
        Function ZrusitPoukazAsync(ByVal request As ZrusitPoukazRequest) As System.Threading.Tasks.Task(Of ZrusitPoukazResponse)
        
        ''' <summary>
        ''' Action StahnoutPruvodku. Under XmlSerializer the response type needs public read-write
        ''' members and a parameterless constructor, or the reply cannot be read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutPruvodku", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function StahnoutPruvodku(ByVal request As StahnoutPruvodkuRequest) As StahnoutPruvodkuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutPruvodku", ReplyAction:="*")>  _
        Function StahnoutPruvodkuAsync(ByVal request As StahnoutPruvodkuRequest) As System.Threading.Tasks.Task(Of StahnoutPruvodkuResponse)
        
        ''' <summary>
        ''' Action NacistVydej. An object of a derived type that is not among the four registered
        ''' known types makes serialization or deserialization throw when it appears in place of its
        ''' declared base type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVydej", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function NacistVydej(ByVal request As NacistVydejRequest) As NacistVydejResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVydej", ReplyAction:="*")>  _
        Function NacistVydejAsync(ByVal request As NacistVydejRequest) As System.Threading.Tasks.Task(Of NacistVydejResponse)
        
        ''' <summary>
        ''' Action ZalozitVydej. Like every operation here, it has exactly one request parameter and
        ''' one response, so each call is one message out and one message back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitVydej", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZalozitVydej(ByVal request As ZalozitVydejRequest) As ZalozitVydejResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitVydej", ReplyAction:="*")>  _
        Function ZalozitVydejAsync(ByVal request As ZalozitVydejRequest) As System.Threading.Tasks.Task(Of ZalozitVydejResponse)
        
        ''' <summary>
        ''' Action ZmenitVydej. Nothing in the contract orders its operations, so any sequence the
        ''' calls must follow is left to the callers and the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitVydej", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZmenitVydej(ByVal request As ZmenitVydejRequest) As ZmenitVydejResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitVydej", ReplyAction:="*")>  _
        Function ZmenitVydejAsync(ByVal request As ZmenitVydejRequest) As System.Threading.Tasks.Task(Of ZmenitVydejResponse)
        
        ''' <summary>
        ''' Action ZrusitVydej. The contract does no argument checking. Whatever ZrusitVydejRequest
        ''' holds is serialized and sent as is, and any rejection comes back as a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitVydej", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZrusitVydej(ByVal request As ZrusitVydejRequest) As ZrusitVydejResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitVydej", ReplyAction:="*")>  _
        Function ZrusitVydejAsync(ByVal request As ZrusitVydejRequest) As System.Threading.Tasks.Task(Of ZrusitVydejResponse)
        
        ''' <summary>
        ''' Action ZalozitReklamaci. The operation name in the contract description is taken from
        ''' the method name, so renaming the method changes that name even though the Action string
        ''' stays fixed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitReklamaci", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZalozitReklamaci(ByVal request As ZalozitReklamaciRequest) As ZalozitReklamaciResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitReklamaci", ReplyAction:="*")>  _
        Function ZalozitReklamaciAsync(ByVal request As ZalozitReklamaciRequest) As System.Threading.Tasks.Task(Of ZalozitReklamaciResponse)
        
        ''' <summary>
        ''' Action NacistReklamaci. Removing a known type here while it stays on the other
        ''' operations would make this operation handle fewer types than the rest of the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistReklamaci", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function NacistReklamaci(ByVal request As NacistReklamaciRequest) As NacistReklamaciResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistReklamaci", ReplyAction:="*")>  _
        Function NacistReklamaciAsync(ByVal request As NacistReklamaciRequest) As System.Threading.Tasks.Task(Of NacistReklamaciResponse)
        
        ''' <summary>
        ''' Action ZrusitReklamaci. IsOneWay is not set, so the default two-way pattern applies and
        ''' the caller waits for a response or fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitReklamaci", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZrusitReklamaci(ByVal request As ZrusitReklamaciRequest) As ZrusitReklamaciResponse
        
        ''' <summary>
        ''' Calling both ZrusitReklamaci and this method with the same request sends two separate
        ''' messages. The pair gives two ways to invoke one operation, not a retry mechanism.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitReklamaci", ReplyAction:="*")>  _
        Function ZrusitReklamaciAsync(ByVal request As ZrusitReklamaciRequest) As System.Threading.Tasks.Task(Of ZrusitReklamaciResponse)
        
        ''' <summary>
        ''' Action NacistInformaceOZrusenemPoukazu. In this interface every Action equals its
        ''' synchronous method's name, which makes a mismatch easy to spot after a rename.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemPoukazu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function NacistInformaceOZrusenemPoukazu(ByVal request As NacistInformaceOZrusenemPoukazuRequest) As NacistInformaceOZrusenemPoukazuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemPoukazu", ReplyAction:="*")>  _
        Function NacistInformaceOZrusenemPoukazuAsync(ByVal request As NacistInformaceOZrusenemPoukazuRequest) As System.Threading.Tasks.Task(Of NacistInformaceOZrusenemPoukazuResponse)
        
        ''' <summary>
        ''' Action NacistInformaceOZrusenemVydeji. It has its own request and response types,
        ''' separate from the operation above, so message objects from one cannot be passed to the
        ''' other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemVydeji", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function NacistInformaceOZrusenemVydeji(ByVal request As NacistInformaceOZrusenemVydejiRequest) As NacistInformaceOZrusenemVydejiResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistInformaceOZrusenemVydeji", ReplyAction:="*")>  _
        Function NacistInformaceOZrusenemVydejiAsync(ByVal request As NacistInformaceOZrusenemVydejiRequest) As System.Threading.Tasks.Task(Of NacistInformaceOZrusenemVydejiResponse)
        
        ''' <summary>
        ''' Action ZmenitStavPoukazu. After a communication exception the channel becomes faulted.
        ''' It must be aborted and recreated before this or any other operation can be called again.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitStavPoukazu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZmenitStavPoukazu(ByVal request As ZmenitStavPoukazuRequest) As ZmenitStavPoukazuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitStavPoukazu", ReplyAction:="*")>  _
        Function ZmenitStavPoukazuAsync(ByVal request As ZmenitStavPoukazuRequest) As System.Threading.Tasks.Task(Of ZmenitStavPoukazuResponse)
        
        ''' <summary>
        ''' Action ZmenitStavSchvalovaniPoukazu. XmlSerializerFormat keeps its default
        ''' document/literal style here, so the body is plain XML described by the message types
        ''' rather than SOAP-encoded data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitStavSchvalovaniPoukazu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZmenitStavSchvalovaniPoukazu(ByVal request As ZmenitStavSchvalovaniPoukazuRequest) As ZmenitStavSchvalovaniPoukazuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitStavSchvalovaniPoukazu", ReplyAction:="*")>  _
        Function ZmenitStavSchvalovaniPoukazuAsync(ByVal request As ZmenitStavSchvalovaniPoukazuRequest) As System.Threading.Tasks.Task(Of ZmenitStavSchvalovaniPoukazuResponse)
        
        ''' <summary>
        ''' Action ZmenitUdajePoukazu. Adding a member to ZmenitUdajePoukazuRequest adds an element
        ''' to the XML that is sent, and a service that rejects unknown elements answers with a
        ''' fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitUdajePoukazu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZmenitUdajePoukazu(ByVal request As ZmenitUdajePoukazuRequest) As ZmenitUdajePoukazuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitUdajePoukazu", ReplyAction:="*")>  _
        Function ZmenitUdajePoukazuAsync(ByVal request As ZmenitUdajePoukazuRequest) As System.Threading.Tasks.Task(Of ZmenitUdajePoukazuResponse)
        
        ''' <summary>
        ''' Action SeznamPredpisuDleDokladuPoukaz. A large reply is limited by the binding's maximum
        ''' received message size, and exceeding it raises a communication error instead of
        ''' returning part of the response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPredpisuDleDokladuPoukaz", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function SeznamPredpisuDleDokladuPoukaz(ByVal request As SeznamPredpisuDleDokladuPoukazRequest) As SeznamPredpisuDleDokladuPoukazResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPredpisuDleDokladuPoukaz", ReplyAction:="*")>  _
        Function SeznamPredpisuDleDokladuPoukazAsync(ByVal request As SeznamPredpisuDleDokladuPoukazRequest) As System.Threading.Tasks.Task(Of SeznamPredpisuDleDokladuPoukazResponse)
        
        ''' <summary>
        ''' Action PripravitVydeje. The sync and async forms resolve to one operation, so a
        ''' behaviour or message inspector attached to that operation sees calls from both.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitVydeje", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function PripravitVydeje(ByVal request As PripravitVydejeRequest) As PripravitVydejeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitVydeje", ReplyAction:="*")>  _
        Function PripravitVydejeAsync(ByVal request As PripravitVydejeRequest) As System.Threading.Tasks.Task(Of PripravitVydejeResponse)
        
        ''' <summary>
        ''' Action StahnoutVydeje. The sync method holds the calling thread for the whole round
        ''' trip, so on a UI thread the async form keeps the interface responsive.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVydeje", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function StahnoutVydeje(ByVal request As StahnoutVydejeRequest) As StahnoutVydejeResponse
        
        ''' <summary>
        ''' On a UI thread, awaiting this Task resumes on that thread by default, so the response
        ''' can be used in UI code right after the await.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVydeje", ReplyAction:="*")>  _
        Function StahnoutVydejeAsync(ByVal request As StahnoutVydejeRequest) As System.Threading.Tasks.Task(Of StahnoutVydejeResponse)
        
        ''' <summary>
        ''' Action PrevzitVydeje. The interface holds no data of its own, so each call's result is
        ''' only what PrevzitVydejeResponse carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PrevzitVydeje", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function PrevzitVydeje(ByVal request As PrevzitVydejeRequest) As PrevzitVydejeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="PrevzitVydeje", ReplyAction:="*")>  _
        Function PrevzitVydejeAsync(ByVal request As PrevzitVydejeRequest) As System.Threading.Tasks.Task(Of PrevzitVydejeResponse)
        
        ''' <summary>
        ''' Action PripojitPrilohu. Under XmlSerializer, any byte-array member is sent
        ''' base64-encoded, with every 3 bytes becoming 4 characters. A 300 KB payload therefore
        ''' takes about 400 KB in the message and counts that way against size limits.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="PripojitPrilohu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function PripojitPrilohu(ByVal request As PripojitPrilohuRequest) As PripojitPrilohuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="PripojitPrilohu", ReplyAction:="*")>  _
        Function PripojitPrilohuAsync(ByVal request As PripojitPrilohuRequest) As System.Threading.Tasks.Task(Of PripojitPrilohuResponse)
        
        ''' <summary>
        ''' Action SeznamPriloh. XmlSerializer builds its serialization code for these message types
        ''' on first use, so the first call through the contract is slower than later ones.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPriloh", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function SeznamPriloh(ByVal request As SeznamPrilohRequest) As SeznamPrilohResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPriloh", ReplyAction:="*")>  _
        Function SeznamPrilohAsync(ByVal request As SeznamPrilohRequest) As System.Threading.Tasks.Task(Of SeznamPrilohResponse)
        
        ''' <summary>
        ''' Action NacistPrilohu. XmlSerializer ignores reply elements that NacistPrilohuResponse
        ''' does not declare, so fields the service adds are dropped without error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistPrilohu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function NacistPrilohu(ByVal request As NacistPrilohuRequest) As NacistPrilohuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistPrilohu", ReplyAction:="*")>  _
        Function NacistPrilohuAsync(ByVal request As NacistPrilohuRequest) As System.Threading.Tasks.Task(Of NacistPrilohuResponse)
        
        ''' <summary>
        ''' Action ZrusitPrilohu. Its message elements take the namespace set on the interface,
        ''' which is shared by every operation in the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitPrilohu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ZrusitPrilohu(ByVal request As ZrusitPrilohuRequest) As ZrusitPrilohuResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitPrilohu", ReplyAction:="*")>  _
        Function ZrusitPrilohuAsync(ByVal request As ZrusitPrilohuRequest) As System.Threading.Tasks.Task(Of ZrusitPrilohuResponse)
        
        ''' <summary>
        ''' Action SeznamKeSchvaleni. Its request and response types, like every pair here, belong
        ''' to this operation alone, so changing them affects no other call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamKeSchvaleni", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function SeznamKeSchvaleni(ByVal request As SeznamKeSchvaleniRequest) As SeznamKeSchvaleniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamKeSchvaleni", ReplyAction:="*")>  _
        Function SeznamKeSchvaleniAsync(ByVal request As SeznamKeSchvaleniRequest) As System.Threading.Tasks.Task(Of SeznamKeSchvaleniResponse)
        
        ''' <summary>
        ''' Action ProvestSchvaleni. A client timeout only means no reply came back in time. The
        ''' request may still have reached the service and taken effect, so a blind resend can
        ''' repeat it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="ProvestSchvaleni", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function ProvestSchvaleni(ByVal request As ProvestSchvaleniRequest) As ProvestSchvaleniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ProvestSchvaleni", ReplyAction:="*")>  _
        Function ProvestSchvaleniAsync(ByVal request As ProvestSchvaleniRequest) As System.Threading.Tasks.Task(Of ProvestSchvaleniResponse)
        
        ''' <summary>
        ''' Action SeznamPoukazuZmena. The sync and async methods take the same request type, so a
        ''' request built once can be passed to either form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPoukazuZmena", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function SeznamPoukazuZmena(ByVal request As SeznamPoukazuZmenaRequest) As SeznamPoukazuZmenaResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPoukazuZmena", ReplyAction:="*")>  _
        Function SeznamPoukazuZmenaAsync(ByVal request As SeznamPoukazuZmenaRequest) As System.Threading.Tasks.Task(Of SeznamPoukazuZmenaResponse)
        
        ''' <summary>
        ''' Action SeznamPoukazuSignalniKod. SOAP 1.1 bindings send the Action in the SOAPAction
        ''' HTTP header, while SOAP 1.2 puts it in the content type, so the string matters whichever
        ''' binding is configured.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPoukazuSignalniKod", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function SeznamPoukazuSignalniKod(ByVal request As SeznamPoukazuSignalniKodRequest) As SeznamPoukazuSignalniKodResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamPoukazuSignalniKod", ReplyAction:="*")>  _
        Function SeznamPoukazuSignalniKodAsync(ByVal request As SeznamPoukazuSignalniKodRequest) As System.Threading.Tasks.Task(Of SeznamPoukazuSignalniKodResponse)
        
        ''' <summary>
        ''' Action OveritMnozstevniLimit. Any change to an Action string here must be made on the
        ''' service side as well, because WCF routes messages to operations by that string by
        ''' default.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="OveritMnozstevniLimit", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function OveritMnozstevniLimit(ByVal request As OveritMnozstevniLimitRequest) As OveritMnozstevniLimitResponse
        
        ''' <summary>
        ''' When several async calls run at once, take each result from its own Task, because the
        ''' calls can complete in any order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="OveritMnozstevniLimit", ReplyAction:="*")>  _
        Function OveritMnozstevniLimitAsync(ByVal request As OveritMnozstevniLimitRequest) As System.Threading.Tasks.Task(Of OveritMnozstevniLimitResponse)
        
        ''' <summary>
        ''' Action GetAppInfo, the last of the 33 operations. A new operation needs a synchronous
        ''' declaration with these same attributes plus an Async twin with the matching Action, as
        ''' each existing pair shows.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_zkraceny_zp_epo_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(totoznost_simple_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type))>  _
        Function GetAppInfo(ByVal request As GetAppInfoRequest) As GetAppInfoResponse
        
        ''' <summary>
        ''' Last Task-based twin. Like the others, it declares only OperationContract, and its
        ''' pairing with GetAppInfo comes from the shared Action and the Async suffix.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*")>  _
        Function GetAppInfoAsync(ByVal request As GetAppInfoRequest) As System.Threading.Tasks.Task(Of GetAppInfoResponse)
        
    End Interface
    
End Namespace
