' Client proxy for one SOAP web service. It offers seventeen operations, and each one can be
' called in three styles over the same request and response types. The synchronous method sends
' the request object as the body element and casts the first returned value to the operation's
' response type. The Begin/End pair does the same through an IAsyncResult. The XxxAsync overloads,
' together with a private handler, raise a Completed event that carries the results, error, cancel
' flag and user state. All three styles name the operation by a string, and that string must match
' the attributed synchronous method, whose attributes alone decide the SOAPAction, element names
' and namespace. The state these calls share is the endpoint Url, set in the constructor, plus one
' lazily created completion delegate per operation; CancelAsync stops a pending event-based call
' by its user state.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' WebServiceBinding gives the binding name and namespace that every SoapDocumentMethod below is
''' matched against. XmlInclude makes zprava_type known to the XmlSerializer built for this proxy,
''' so objects of that type are recognised wherever a member is declared as one of its base classes.
''' DebuggerStepThrough makes the debugger step over these members rather than into them.
''' DesignerCategory("code") makes the designer open the class as code.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="CUERLekarSoapBinding", [Namespace]:="http://www.sukl.cz/erp/201704"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(zprava_type))>  _
Public Class CUERLekar
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each operation has one completion delegate. It stays Nothing until the first XxxAsync call
    ''' of that operation creates it, and every later call reuses it. InvokeAsync posts it, together
    ''' with an InvokeCompletedEventArgs, to the context that was current when the call started.
    ''' </summary>
    Private SeznamPredpisuOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NacistInformaceOZrusenemVydejiOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAppInfoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NacistInformaceOZrusenemPredpisuOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NacistCiselnikChybOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ZrusitPredpisOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NacistPredpisOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AppPingOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ZalozitPredpisOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NacistVerzeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PripravitVydejePredepisujicihoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SeznamVydejuPredepisujicihoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NacistVydejOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AppPingZEPOperationCompleted As System.Threading.SendOrPostCallback
    
    Private StahnoutVydejePredepisujicihoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private StahnoutPruvodkuOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ZmenitPredpisOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Construction sends no request. Apart from Url, every protocol setting such as Timeout,
    ''' Credentials and Proxy keeps the base class default. The two-argument If falls back to the
    ''' built-in address only when AppSettings returns Nothing, which is what it returns for a key
    ''' that is not present.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Each request goes to whatever Url holds when that request is sent. A caller that
        ' needs a different endpoint must assign Url after construction and before the first
        ' call.
        ' The setting CUERLekar_Url of the exe's config points it elsewhere, such as a test host.
        Me.Url = If(System.Configuration.ConfigurationManager.AppSettings("CUERLekar_Url"), "https://lekar-soap.test-erecept.sukl.cz/cuer/Lekar")
    End Sub
    
    ''' <summary>
    ''' These are the Completed events of the event-based style, one per operation. VB backs each
    ''' event with a hidden field named after the event plus Event, and the private handlers test
    ''' that field for Nothing. A handler runs on the synchronization context that was current when
    ''' the XxxAsync call began, for example the UI thread of a forms application, or a pool thread
    ''' when there was none.
    ''' </summary>
    Public Event SeznamPredpisuCompleted As SeznamPredpisuCompletedEventHandler
    
    Public Event NacistInformaceOZrusenemVydejiCompleted As NacistInformaceOZrusenemVydejiCompletedEventHandler
    
    Public Event GetAppInfoCompleted As GetAppInfoCompletedEventHandler
    
    Public Event NacistInformaceOZrusenemPredpisuCompleted As NacistInformaceOZrusenemPredpisuCompletedEventHandler
    
    Public Event NacistCiselnikChybCompleted As NacistCiselnikChybCompletedEventHandler
    
    Public Event ZrusitPredpisCompleted As ZrusitPredpisCompletedEventHandler
    
    Public Event NacistPredpisCompleted As NacistPredpisCompletedEventHandler
    
    Public Event AppPingCompleted As AppPingCompletedEventHandler
    
    Public Event ZalozitPredpisCompleted As ZalozitPredpisCompletedEventHandler
    
    Public Event NacistVerzeCompleted As NacistVerzeCompletedEventHandler
    
    Public Event PripravitVydejePredepisujicihoCompleted As PripravitVydejePredepisujicihoCompletedEventHandler
    
    Public Event SeznamVydejuPredepisujicihoCompleted As SeznamVydejuPredepisujicihoCompletedEventHandler
    
    Public Event NacistVydejCompleted As NacistVydejCompletedEventHandler
    
    Public Event AppPingZEPCompleted As AppPingZEPCompletedEventHandler
    
    Public Event StahnoutVydejePredepisujicihoCompleted As StahnoutVydejePredepisujicihoCompletedEventHandler
    
    Public Event StahnoutPruvodkuCompleted As StahnoutPruvodkuCompletedEventHandler
    
    Public Event ZmenitPredpisCompleted As ZmenitPredpisCompletedEventHandler
    
    ''' <summary>
    ''' The first attribute argument is the SOAPAction header value. Literal use with Bare
    ''' parameters makes the request object itself the only child of the SOAP body, with no wrapper
    ''' element named after the operation. The parameter's XmlElementAttribute gives no element
    ''' name, so the parameter name SeznamPredpisuDotaz becomes the element name on the wire;
    ''' renaming the parameter changes the message. IsNullable True sends Nothing as an element
    ''' marked xsi:nil instead of leaving it out.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SeznamPredpisu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SeznamPredpisu(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal SeznamPredpisuDotaz As seznam_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("SeznamPredpisuOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> seznam_predpisu_erp_odpoved_type
        ' Invoke finds this operation's serialization metadata by the string, which must equal the
        ' name of this attributed method. It serializes the argument, posts it to Url and blocks
        ' until the response arrives or Timeout elapses. A SOAP fault comes back as a thrown
        ' SoapException and a transport failure as a WebException, so the next line runs only
        ' after a successful response.
        Dim results() As Object = Me.Invoke("SeznamPredpisu", New Object() {SeznamPredpisuDotaz})
        ' Invoke returns one array slot per return value and out parameter. With only a return
        ' value, slot 0 holds the deserialized SeznamPredpisuOdpoved element; a nil element comes
        ' back as Nothing, which CType passes through.
        Return CType(results(0),seznam_predpisu_erp_odpoved_type)
    End Function
    
    ''' <summary>
    ''' This Begin/End form returns at once with an IAsyncResult. The callback, if one is given,
    ''' runs on a background thread when the response is in, not on the caller's synchronization
    ''' context.
    ''' </summary>
    Public Function BeginSeznamPredpisu(ByVal SeznamPredpisuDotaz As seznam_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' It uses the same operation string as the synchronous call, so this method needs no
        ' attributes of its own and relies on SeznamPredpisu keeping its name and attributes.
        Return Me.BeginInvoke("SeznamPredpisu", New Object() {SeznamPredpisuDotaz}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Pass only the IAsyncResult returned by BeginSeznamPredpisu on this instance. EndInvoke waits
    ''' if the call is still running, and a fault or network error from the call is thrown here, not
    ''' in the callback.
    ''' </summary>
    Public Function EndSeznamPredpisu(ByVal asyncResult As System.IAsyncResult) As seznam_predpisu_erp_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),seznam_predpisu_erp_odpoved_type)
    End Function
    
    ''' <summary>
    ''' This overload starts the event-based call with Nothing as user state. Its result arrives
    ''' only through SeznamPredpisuCompleted, and the call cannot be told apart from other calls
    ''' started this way by user state.
    ''' </summary>
    Public Overloads Sub SeznamPredpisuAsync(ByVal SeznamPredpisuDotaz As seznam_dokladu_dotaz_type)
        Me.SeznamPredpisuAsync(SeznamPredpisuDotaz, Nothing)
    End Sub
    
    Public Overloads Sub SeznamPredpisuAsync(ByVal SeznamPredpisuDotaz As seznam_dokladu_dotaz_type, ByVal userState As Object)
        ' The delegate is created on first use and kept, so every later call hands InvokeAsync the
        ' same instance.
        If (Me.SeznamPredpisuOperationCompleted Is Nothing) Then
            Me.SeznamPredpisuOperationCompleted = AddressOf Me.OnSeznamPredpisuOperationCompleted
        End If
        ' InvokeAsync returns at once and runs the request in the background. When the request
        ' finishes, whether it succeeded or failed, the delegate is posted back to the context
        ' captured here.
        Me.InvokeAsync("SeznamPredpisu", New Object() {SeznamPredpisuDotaz}, Me.SeznamPredpisuOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This handler runs on the context captured by SeznamPredpisuAsync. The arg is the
    ''' InvokeCompletedEventArgs that InvokeAsync built; any other object would make the CType throw
    ''' InvalidCastException.
    ''' </summary>
    Private Sub OnSeznamPredpisuOperationCompleted(ByVal arg As Object)
        ' With no subscribers, nothing is raised and the response is dropped without anyone seeing
        ' it.
        If (Not (Me.SeznamPredpisuCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed on unchanged. A failed call
            ' therefore still raises the event, with its exception held in Error instead of being
            ' thrown.
            RaiseEvent SeznamPredpisuCompleted(Me, New SeznamPredpisuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation sends nacteni_dokladu_dotaz_type, the request type it shares with
    ''' NacistInformaceOZrusenemPredpisu, NacistPredpis, NacistVydej and StahnoutPruvodku. Only the
    ''' SOAPAction and the body element name NacteniInformaceOZrusenemVydejiDotaz tell the service
    ''' which operation is meant. The same request object can be passed to any of the five, and the
    ''' method chosen decides the operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NacistInformaceOZrusenemVydeji", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function NacistInformaceOZrusenemVydeji(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal NacteniInformaceOZrusenemVydejiDotaz As nacteni_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("NacteniInformaceOZrusenemVydejiOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> nacteni_informace_o_zrusenem_dokladu_odpoved_type
        Dim results() As Object = Me.Invoke("NacistInformaceOZrusenemVydeji", New Object() {NacteniInformaceOZrusenemVydejiDotaz})
        ' The response type is shared with NacistInformaceOZrusenemPredpisu; here it arrives under
        ' the element NacteniInformaceOZrusenemVydejiOdpoved, and a nil element yields Nothing.
        Return CType(results(0),nacteni_informace_o_zrusenem_dokladu_odpoved_type)
    End Function
    
    Public Function BeginNacistInformaceOZrusenemVydeji(ByVal NacteniInformaceOZrusenemVydejiDotaz As nacteni_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' BeginInvoke reuses the attributes of NacistInformaceOZrusenemVydeji through this string,
        ' so the string and the method name must change together.
        Return Me.BeginInvoke("NacistInformaceOZrusenemVydeji", New Object() {NacteniInformaceOZrusenemVydejiDotaz}, callback, asyncState)
    End Function
    
    Public Function EndNacistInformaceOZrusenemVydeji(ByVal asyncResult As System.IAsyncResult) As nacteni_informace_o_zrusenem_dokladu_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),nacteni_informace_o_zrusenem_dokladu_odpoved_type)
    End Function
    
    Public Overloads Sub NacistInformaceOZrusenemVydejiAsync(ByVal NacteniInformaceOZrusenemVydejiDotaz As nacteni_dokladu_dotaz_type)
        Me.NacistInformaceOZrusenemVydejiAsync(NacteniInformaceOZrusenemVydejiDotaz, Nothing)
    End Sub
    
    Public Overloads Sub NacistInformaceOZrusenemVydejiAsync(ByVal NacteniInformaceOZrusenemVydejiDotaz As nacteni_dokladu_dotaz_type, ByVal userState As Object)
        ' This pair reuses only its own delegate field, so completions of this operation never
        ' raise another operation's event.
        If (Me.NacistInformaceOZrusenemVydejiOperationCompleted Is Nothing) Then
            Me.NacistInformaceOZrusenemVydejiOperationCompleted = AddressOf Me.OnNacistInformaceOZrusenemVydejiOperationCompleted
        End If
        Me.InvokeAsync("NacistInformaceOZrusenemVydeji", New Object() {NacteniInformaceOZrusenemVydejiDotaz}, Me.NacistInformaceOZrusenemVydejiOperationCompleted, userState)
    End Sub
    
    Private Sub OnNacistInformaceOZrusenemVydejiOperationCompleted(ByVal arg As Object)
        If (Not (Me.NacistInformaceOZrusenemVydejiCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event is raised even when Error is set, so a subscriber must check Error and
            ' Cancelled before using the results.
            RaiseEvent NacistInformaceOZrusenemVydejiCompleted(Me, New NacistInformaceOZrusenemVydejiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' GetAppInfo is the only operation that takes app_info_dotaz_type and returns
    ''' app_info_odpoved_type. Its body elements are AppInfoDotaz, taken from the parameter name,
    ''' and AppInfoOdpoved, taken from the return attribute.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("GetAppInfo", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetAppInfo(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal AppInfoDotaz As app_info_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("AppInfoOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> app_info_odpoved_type
        ' Because IsNullable is True, passing Nothing is allowed and sends a nil AppInfoDotaz
        ' element; how the service answers that is decided by the service.
        Dim results() As Object = Me.Invoke("GetAppInfo", New Object() {AppInfoDotaz})
        Return CType(results(0),app_info_odpoved_type)
    End Function
    
    Public Function BeginGetAppInfo(ByVal AppInfoDotaz As app_info_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAppInfo", New Object() {AppInfoDotaz}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Pass only an IAsyncResult from BeginGetAppInfo. EndInvoke returns whatever that call
    ''' received, and the CType then expects app_info_odpoved_type.
    ''' </summary>
    Public Function EndGetAppInfo(ByVal asyncResult As System.IAsyncResult) As app_info_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),app_info_odpoved_type)
    End Function
    
    Public Overloads Sub GetAppInfoAsync(ByVal AppInfoDotaz As app_info_dotaz_type)
        Me.GetAppInfoAsync(AppInfoDotaz, Nothing)
    End Sub
    
    Public Overloads Sub GetAppInfoAsync(ByVal AppInfoDotaz As app_info_dotaz_type, ByVal userState As Object)
        If (Me.GetAppInfoOperationCompleted Is Nothing) Then
            Me.GetAppInfoOperationCompleted = AddressOf Me.OnGetAppInfoOperationCompleted
        End If
        ' The user state given here comes back unchanged as UserState in GetAppInfoCompleted, so
        ' it can carry whatever the caller needs to match the answer to its request.
        Me.InvokeAsync("GetAppInfo", New Object() {AppInfoDotaz}, Me.GetAppInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetAppInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAppInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAppInfoCompleted(Me, New GetAppInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation has the same request and response types as NacistInformaceOZrusenemVydeji. It
    ''' differs only in its SOAPAction and in the element names
    ''' NacteniInformaceOZrusenemPredpisuDotaz and NacteniInformaceOZrusenemPredpisuOdpoved.
    ''' Deriving one method from the other requires changing the action, both element names, the
    ''' parameter name and the operation string in all three calling styles together.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NacistInformaceOZrusenemPredpisu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function NacistInformaceOZrusenemPredpisu(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal NacteniInformaceOZrusenemPredpisuDotaz As nacteni_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("NacteniInformaceOZrusenemPredpisuOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> nacteni_informace_o_zrusenem_dokladu_odpoved_type
        ' The call blocks the calling thread until the service answers or Timeout elapses.
        Dim results() As Object = Me.Invoke("NacistInformaceOZrusenemPredpisu", New Object() {NacteniInformaceOZrusenemPredpisuDotaz})
        Return CType(results(0),nacteni_informace_o_zrusenem_dokladu_odpoved_type)
    End Function
    
    Public Function BeginNacistInformaceOZrusenemPredpisu(ByVal NacteniInformaceOZrusenemPredpisuDotaz As nacteni_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("NacistInformaceOZrusenemPredpisu", New Object() {NacteniInformaceOZrusenemPredpisuDotaz}, callback, asyncState)
    End Function
    
    Public Function EndNacistInformaceOZrusenemPredpisu(ByVal asyncResult As System.IAsyncResult) As nacteni_informace_o_zrusenem_dokladu_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),nacteni_informace_o_zrusenem_dokladu_odpoved_type)
    End Function
    
    Public Overloads Sub NacistInformaceOZrusenemPredpisuAsync(ByVal NacteniInformaceOZrusenemPredpisuDotaz As nacteni_dokladu_dotaz_type)
        Me.NacistInformaceOZrusenemPredpisuAsync(NacteniInformaceOZrusenemPredpisuDotaz, Nothing)
    End Sub
    
    Public Overloads Sub NacistInformaceOZrusenemPredpisuAsync(ByVal NacteniInformaceOZrusenemPredpisuDotaz As nacteni_dokladu_dotaz_type, ByVal userState As Object)
        If (Me.NacistInformaceOZrusenemPredpisuOperationCompleted Is Nothing) Then
            Me.NacistInformaceOZrusenemPredpisuOperationCompleted = AddressOf Me.OnNacistInformaceOZrusenemPredpisuOperationCompleted
        End If
        ' The request object is captured in a new array for each call, so each pending call keeps
        ' its own argument.
        Me.InvokeAsync("NacistInformaceOZrusenemPredpisu", New Object() {NacteniInformaceOZrusenemPredpisuDotaz}, Me.NacistInformaceOZrusenemPredpisuOperationCompleted, userState)
    End Sub
    
    Private Sub OnNacistInformaceOZrusenemPredpisuOperationCompleted(ByVal arg As Object)
        If (Not (Me.NacistInformaceOZrusenemPredpisuCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NacistInformaceOZrusenemPredpisuCompleted(Me, New NacistInformaceOZrusenemPredpisuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' NacistCiselnikChyb takes zprava_bez_dotaz_type, the request type AppPing and NacistVerze
    ''' also use, and returns cis_chyb_verze_odpoved_type, which no other operation returns.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NacistCiselnikChyb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function NacistCiselnikChyb(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal CisChybDotaz As zprava_bez_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("CisChybOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> cis_chyb_verze_odpoved_type
        ' This call holds the calling thread until the response or Timeout; on a UI thread,
        ' NacistCiselnikChybAsync keeps the window responsive instead.
        Dim results() As Object = Me.Invoke("NacistCiselnikChyb", New Object() {CisChybDotaz})
        Return CType(results(0),cis_chyb_verze_odpoved_type)
    End Function
    
    Public Function BeginNacistCiselnikChyb(ByVal CisChybDotaz As zprava_bez_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("NacistCiselnikChyb", New Object() {CisChybDotaz}, callback, asyncState)
    End Function
    
    Public Function EndNacistCiselnikChyb(ByVal asyncResult As System.IAsyncResult) As cis_chyb_verze_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),cis_chyb_verze_odpoved_type)
    End Function
    
    Public Overloads Sub NacistCiselnikChybAsync(ByVal CisChybDotaz As zprava_bez_dotaz_type)
        Me.NacistCiselnikChybAsync(CisChybDotaz, Nothing)
    End Sub
    
    Public Overloads Sub NacistCiselnikChybAsync(ByVal CisChybDotaz As zprava_bez_dotaz_type, ByVal userState As Object)
        If (Me.NacistCiselnikChybOperationCompleted Is Nothing) Then
            Me.NacistCiselnikChybOperationCompleted = AddressOf Me.OnNacistCiselnikChybOperationCompleted
        End If
        Me.InvokeAsync("NacistCiselnikChyb", New Object() {CisChybDotaz}, Me.NacistCiselnikChybOperationCompleted, userState)
    End Sub
    
    Private Sub OnNacistCiselnikChybOperationCompleted(ByVal arg As Object)
        If (Not (Me.NacistCiselnikChybCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler does not look into Results; it hands the array to the args object as it
            ' is.
            RaiseEvent NacistCiselnikChybCompleted(Me, New NacistCiselnikChybCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' ZrusitPredpis takes zruseni_dokladu_dotaz_type and returns ulozeni_dokladu_odpoved_type, the
    ''' response type it shares with ZalozitPredpis and ZmenitPredpis. Code that reads the outcome
    ''' of these three calls can therefore be shared.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("ZrusitPredpis", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ZrusitPredpis(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal ZruseniPredpisuDotaz As zruseni_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("ZruseniPredpisuOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ulozeni_dokladu_odpoved_type
        ' If the request reaches the service but the response is lost, Invoke throws, and this
        ' method alone cannot tell whether the operation took effect on the service.
        Dim results() As Object = Me.Invoke("ZrusitPredpis", New Object() {ZruseniPredpisuDotaz})
        Return CType(results(0),ulozeni_dokladu_odpoved_type)
    End Function
    
    Public Function BeginZrusitPredpis(ByVal ZruseniPredpisuDotaz As zruseni_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ZrusitPredpis", New Object() {ZruseniPredpisuDotaz}, callback, asyncState)
    End Function
    
    Public Function EndZrusitPredpis(ByVal asyncResult As System.IAsyncResult) As ulozeni_dokladu_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),ulozeni_dokladu_odpoved_type)
    End Function
    
    Public Overloads Sub ZrusitPredpisAsync(ByVal ZruseniPredpisuDotaz As zruseni_dokladu_dotaz_type)
        Me.ZrusitPredpisAsync(ZruseniPredpisuDotaz, Nothing)
    End Sub
    
    ''' <summary>
    ''' Passing a different userState for each call lets a caller run several ZrusitPredpis calls at
    ''' once, tell their Completed events apart and cancel one of them.
    ''' </summary>
    Public Overloads Sub ZrusitPredpisAsync(ByVal ZruseniPredpisuDotaz As zruseni_dokladu_dotaz_type, ByVal userState As Object)
        If (Me.ZrusitPredpisOperationCompleted Is Nothing) Then
            Me.ZrusitPredpisOperationCompleted = AddressOf Me.OnZrusitPredpisOperationCompleted
        End If
        Me.InvokeAsync("ZrusitPredpis", New Object() {ZruseniPredpisuDotaz}, Me.ZrusitPredpisOperationCompleted, userState)
    End Sub
    
    Private Sub OnZrusitPredpisOperationCompleted(ByVal arg As Object)
        If (Not (Me.ZrusitPredpisCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ZrusitPredpisCompleted(Me, New ZrusitPredpisCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' NacistPredpis is another user of nacteni_dokladu_dotaz_type; it returns
    ''' nacteni_predpisu_erp_odpoved_type under the element NacteniPredpisuOdpoved.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NacistPredpis", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function NacistPredpis(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal NacteniPredpisuDotaz As nacteni_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("NacteniPredpisuOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> nacteni_predpisu_erp_odpoved_type
        Dim results() As Object = Me.Invoke("NacistPredpis", New Object() {NacteniPredpisuDotaz})
        Return CType(results(0),nacteni_predpisu_erp_odpoved_type)
    End Function
    
    Public Function BeginNacistPredpis(ByVal NacteniPredpisuDotaz As nacteni_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("NacistPredpis", New Object() {NacteniPredpisuDotaz}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' The cast expects nacteni_predpisu_erp_odpoved_type, which is the type the return attribute
    ''' of NacistPredpis declares for slot 0.
    ''' </summary>
    Public Function EndNacistPredpis(ByVal asyncResult As System.IAsyncResult) As nacteni_predpisu_erp_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),nacteni_predpisu_erp_odpoved_type)
    End Function
    
    Public Overloads Sub NacistPredpisAsync(ByVal NacteniPredpisuDotaz As nacteni_dokladu_dotaz_type)
        Me.NacistPredpisAsync(NacteniPredpisuDotaz, Nothing)
    End Sub
    
    Public Overloads Sub NacistPredpisAsync(ByVal NacteniPredpisuDotaz As nacteni_dokladu_dotaz_type, ByVal userState As Object)
        If (Me.NacistPredpisOperationCompleted Is Nothing) Then
            Me.NacistPredpisOperationCompleted = AddressOf Me.OnNacistPredpisOperationCompleted
        End If
        Me.InvokeAsync("NacistPredpis", New Object() {NacteniPredpisuDotaz}, Me.NacistPredpisOperationCompleted, userState)
    End Sub
    
    Private Sub OnNacistPredpisOperationCompleted(ByVal arg As Object)
        If (Not (Me.NacistPredpisCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The NacistPredpisCompletedEventArgs receive the four values of the
            ' InvokeCompletedEventArgs in the same order the base args class exposes them.
            RaiseEvent NacistPredpisCompleted(Me, New NacistPredpisCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' AppPing takes zprava_bez_dotaz_type, like NacistCiselnikChyb and NacistVerze, and returns
    ''' zprava_bez_odpoved_type, like PripravitVydejePredepisujiciho and AppPingZEP. Its element
    ''' names are AppPingDotaz and AppPingOdpoved.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("AppPing", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AppPing(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal AppPingDotaz As zprava_bez_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("AppPingOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> zprava_bez_odpoved_type
        ' This call uses the same Url, Timeout and credentials as every other call made on this
        ' instance.
        Dim results() As Object = Me.Invoke("AppPing", New Object() {AppPingDotaz})
        Return CType(results(0),zprava_bez_odpoved_type)
    End Function
    
    Public Function BeginAppPing(ByVal AppPingDotaz As zprava_bez_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AppPing", New Object() {AppPingDotaz}, callback, asyncState)
    End Function
    
    Public Function EndAppPing(ByVal asyncResult As System.IAsyncResult) As zprava_bez_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),zprava_bez_odpoved_type)
    End Function
    
    Public Overloads Sub AppPingAsync(ByVal AppPingDotaz As zprava_bez_dotaz_type)
        Me.AppPingAsync(AppPingDotaz, Nothing)
    End Sub
    
    Public Overloads Sub AppPingAsync(ByVal AppPingDotaz As zprava_bez_dotaz_type, ByVal userState As Object)
        If (Me.AppPingOperationCompleted Is Nothing) Then
            Me.AppPingOperationCompleted = AddressOf Me.OnAppPingOperationCompleted
        End If
        ' As with every operation, a slow response delays only the event for this call; other
        ' calls on the instance can be started meanwhile.
        Me.InvokeAsync("AppPing", New Object() {AppPingDotaz}, Me.AppPingOperationCompleted, userState)
    End Sub
    
    Private Sub OnAppPingOperationCompleted(ByVal arg As Object)
        If (Not (Me.AppPingCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AppPingCompleted(Me, New AppPingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' ZalozitPredpis is the only operation taking zalozeni_predpisu_erp_dotaz_type. Its response,
    ''' ulozeni_dokladu_odpoved_type, is the same type that ZrusitPredpis and ZmenitPredpis return,
    ''' under its own element name ZalozeniPredpisuOdpoved.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("ZalozitPredpis", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ZalozitPredpis(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal ZalozeniPredpisuDotaz As zalozeni_predpisu_erp_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("ZalozeniPredpisuOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ulozeni_dokladu_odpoved_type
        ' Invoke sends the request once and does not repeat it on failure; any retry is left to
        ' the caller.
        Dim results() As Object = Me.Invoke("ZalozitPredpis", New Object() {ZalozeniPredpisuDotaz})
        Return CType(results(0),ulozeni_dokladu_odpoved_type)
    End Function
    
    Public Function BeginZalozitPredpis(ByVal ZalozeniPredpisuDotaz As zalozeni_predpisu_erp_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ZalozitPredpis", New Object() {ZalozeniPredpisuDotaz}, callback, asyncState)
    End Function
    
    Public Function EndZalozitPredpis(ByVal asyncResult As System.IAsyncResult) As ulozeni_dokladu_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),ulozeni_dokladu_odpoved_type)
    End Function
    
    Public Overloads Sub ZalozitPredpisAsync(ByVal ZalozeniPredpisuDotaz As zalozeni_predpisu_erp_dotaz_type)
        Me.ZalozitPredpisAsync(ZalozeniPredpisuDotaz, Nothing)
    End Sub
    
    Public Overloads Sub ZalozitPredpisAsync(ByVal ZalozeniPredpisuDotaz As zalozeni_predpisu_erp_dotaz_type, ByVal userState As Object)
        If (Me.ZalozitPredpisOperationCompleted Is Nothing) Then
            Me.ZalozitPredpisOperationCompleted = AddressOf Me.OnZalozitPredpisOperationCompleted
        End If
        Me.InvokeAsync("ZalozitPredpis", New Object() {ZalozeniPredpisuDotaz}, Me.ZalozitPredpisOperationCompleted, userState)
    End Sub
    
    Private Sub OnZalozitPredpisOperationCompleted(ByVal arg As Object)
        If (Not (Me.ZalozitPredpisCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers added after the call started still receive this event, because the
            ' backing field is read only when the response arrives.
            RaiseEvent ZalozitPredpisCompleted(Me, New ZalozitPredpisCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' NacistVerze takes zprava_bez_dotaz_type and returns verze_aplikace_type, and no other
    ''' operation returns that type. Its element names are VerzeDotaz and VerzeOdpoved.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NacistVerze", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function NacistVerze(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal VerzeDotaz As zprava_bez_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("VerzeOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> verze_aplikace_type
        Dim results() As Object = Me.Invoke("NacistVerze", New Object() {VerzeDotaz})
        Return CType(results(0),verze_aplikace_type)
    End Function
    
    Public Function BeginNacistVerze(ByVal VerzeDotaz As zprava_bez_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("NacistVerze", New Object() {VerzeDotaz}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' A fault raised while NacistVerze ran surfaces here as an exception, not in the callback
    ''' passed to BeginNacistVerze.
    ''' </summary>
    Public Function EndNacistVerze(ByVal asyncResult As System.IAsyncResult) As verze_aplikace_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),verze_aplikace_type)
    End Function
    
    Public Overloads Sub NacistVerzeAsync(ByVal VerzeDotaz As zprava_bez_dotaz_type)
        Me.NacistVerzeAsync(VerzeDotaz, Nothing)
    End Sub
    
    Public Overloads Sub NacistVerzeAsync(ByVal VerzeDotaz As zprava_bez_dotaz_type, ByVal userState As Object)
        If (Me.NacistVerzeOperationCompleted Is Nothing) Then
            Me.NacistVerzeOperationCompleted = AddressOf Me.OnNacistVerzeOperationCompleted
        End If
        Me.InvokeAsync("NacistVerze", New Object() {VerzeDotaz}, Me.NacistVerzeOperationCompleted, userState)
    End Sub
    
    Private Sub OnNacistVerzeOperationCompleted(ByVal arg As Object)
        If (Not (Me.NacistVerzeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NacistVerzeCompleted(Me, New NacistVerzeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' PripravitVydejePredepisujiciho takes davka_dokladu_dotaz_type, the same request type as
    ''' StahnoutVydejePredepisujiciho. It returns zprava_bez_odpoved_type, the type AppPing returns,
    ''' while StahnoutVydejePredepisujiciho returns stazeni_souboru_odpoved_type. The two operations
    ''' are told apart only by their SOAPAction and element names.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PripravitVydejePredepisujiciho", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function PripravitVydejePredepisujiciho(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal PripravaVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("PripravaVydejuPredepisujicihoOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> zprava_bez_odpoved_type
        Dim results() As Object = Me.Invoke("PripravitVydejePredepisujiciho", New Object() {PripravaVydejuPredepisujicihoDotaz})
        Return CType(results(0),zprava_bez_odpoved_type)
    End Function
    
    Public Function BeginPripravitVydejePredepisujiciho(ByVal PripravaVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("PripravitVydejePredepisujiciho", New Object() {PripravaVydejuPredepisujicihoDotaz}, callback, asyncState)
    End Function
    
    Public Function EndPripravitVydejePredepisujiciho(ByVal asyncResult As System.IAsyncResult) As zprava_bez_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),zprava_bez_odpoved_type)
    End Function
    
    Public Overloads Sub PripravitVydejePredepisujicihoAsync(ByVal PripravaVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type)
        Me.PripravitVydejePredepisujicihoAsync(PripravaVydejuPredepisujicihoDotaz, Nothing)
    End Sub
    
    Public Overloads Sub PripravitVydejePredepisujicihoAsync(ByVal PripravaVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type, ByVal userState As Object)
        If (Me.PripravitVydejePredepisujicihoOperationCompleted Is Nothing) Then
            Me.PripravitVydejePredepisujicihoOperationCompleted = AddressOf Me.OnPripravitVydejePredepisujicihoOperationCompleted
        End If
        ' Only the operation string and delegate field differ from the other XxxAsync methods; the
        ' request travels in a one-element array exactly as in the synchronous call.
        Me.InvokeAsync("PripravitVydejePredepisujiciho", New Object() {PripravaVydejuPredepisujicihoDotaz}, Me.PripravitVydejePredepisujicihoOperationCompleted, userState)
    End Sub
    
    Private Sub OnPripravitVydejePredepisujicihoOperationCompleted(ByVal arg As Object)
        If (Not (Me.PripravitVydejePredepisujicihoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent PripravitVydejePredepisujicihoCompleted(Me, New PripravitVydejePredepisujicihoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' SeznamVydejuPredepisujiciho is the only operation taking
    ''' seznam_dokladu_pracoviste_dotaz_type and returning seznam_vydeju_erp_odpoved_type.
    ''' SeznamPredpisu, by contrast, takes seznam_dokladu_dotaz_type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SeznamVydejuPredepisujiciho", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SeznamVydejuPredepisujiciho(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal SeznamVydejuPredepisujicihoDotaz As seznam_dokladu_pracoviste_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("SeznamVydejuPredepisujicihoOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> seznam_vydeju_erp_odpoved_type
        Dim results() As Object = Me.Invoke("SeznamVydejuPredepisujiciho", New Object() {SeznamVydejuPredepisujicihoDotaz})
        Return CType(results(0),seznam_vydeju_erp_odpoved_type)
    End Function
    
    Public Function BeginSeznamVydejuPredepisujiciho(ByVal SeznamVydejuPredepisujicihoDotaz As seznam_dokladu_pracoviste_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SeznamVydejuPredepisujiciho", New Object() {SeznamVydejuPredepisujicihoDotaz}, callback, asyncState)
    End Function
    
    Public Function EndSeznamVydejuPredepisujiciho(ByVal asyncResult As System.IAsyncResult) As seznam_vydeju_erp_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' A nil SeznamVydejuPredepisujicihoOdpoved element makes this return Nothing rather than
        ' throw.
        Return CType(results(0),seznam_vydeju_erp_odpoved_type)
    End Function
    
    Public Overloads Sub SeznamVydejuPredepisujicihoAsync(ByVal SeznamVydejuPredepisujicihoDotaz As seznam_dokladu_pracoviste_dotaz_type)
        Me.SeznamVydejuPredepisujicihoAsync(SeznamVydejuPredepisujicihoDotaz, Nothing)
    End Sub
    
    Public Overloads Sub SeznamVydejuPredepisujicihoAsync(ByVal SeznamVydejuPredepisujicihoDotaz As seznam_dokladu_pracoviste_dotaz_type, ByVal userState As Object)
        If (Me.SeznamVydejuPredepisujicihoOperationCompleted Is Nothing) Then
            Me.SeznamVydejuPredepisujicihoOperationCompleted = AddressOf Me.OnSeznamVydejuPredepisujicihoOperationCompleted
        End If
        Me.InvokeAsync("SeznamVydejuPredepisujiciho", New Object() {SeznamVydejuPredepisujicihoDotaz}, Me.SeznamVydejuPredepisujicihoOperationCompleted, userState)
    End Sub
    
    Private Sub OnSeznamVydejuPredepisujicihoOperationCompleted(ByVal arg As Object)
        If (Not (Me.SeznamVydejuPredepisujicihoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SeznamVydejuPredepisujicihoCompleted(Me, New SeznamVydejuPredepisujicihoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' NacistVydej again takes nacteni_dokladu_dotaz_type and returns
    ''' nacteni_vydeje_erp_odpoved_type under the element NacteniVydejeOdpoved.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NacistVydej", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function NacistVydej(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal NacteniVydejeDotaz As nacteni_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("NacteniVydejeOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> nacteni_vydeje_erp_odpoved_type
        Dim results() As Object = Me.Invoke("NacistVydej", New Object() {NacteniVydejeDotaz})
        Return CType(results(0),nacteni_vydeje_erp_odpoved_type)
    End Function
    
    Public Function BeginNacistVydej(ByVal NacteniVydejeDotaz As nacteni_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("NacistVydej", New Object() {NacteniVydejeDotaz}, callback, asyncState)
    End Function
    
    Public Function EndNacistVydej(ByVal asyncResult As System.IAsyncResult) As nacteni_vydeje_erp_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),nacteni_vydeje_erp_odpoved_type)
    End Function
    
    Public Overloads Sub NacistVydejAsync(ByVal NacteniVydejeDotaz As nacteni_dokladu_dotaz_type)
        Me.NacistVydejAsync(NacteniVydejeDotaz, Nothing)
    End Sub
    
    Public Overloads Sub NacistVydejAsync(ByVal NacteniVydejeDotaz As nacteni_dokladu_dotaz_type, ByVal userState As Object)
        If (Me.NacistVydejOperationCompleted Is Nothing) Then
            Me.NacistVydejOperationCompleted = AddressOf Me.OnNacistVydejOperationCompleted
        End If
        ' Each call passes its own new argument array, so a later call cannot overwrite the
        ' request of a pending one.
        Me.InvokeAsync("NacistVydej", New Object() {NacteniVydejeDotaz}, Me.NacistVydejOperationCompleted, userState)
    End Sub
    
    Private Sub OnNacistVydejOperationCompleted(ByVal arg As Object)
        If (Not (Me.NacistVydejCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NacistVydejCompleted(Me, New NacistVydejCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' AppPingZEP takes zprava_zep_dotaz_type, a request type no other operation uses, whereas
    ''' AppPing takes zprava_bez_dotaz_type. Both return zprava_bez_odpoved_type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("AppPingZEP", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AppPingZEP(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal AppPingZEPDotaz As zprava_zep_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("AppPingZEPOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> zprava_bez_odpoved_type
        Dim results() As Object = Me.Invoke("AppPingZEP", New Object() {AppPingZEPDotaz})
        Return CType(results(0),zprava_bez_odpoved_type)
    End Function
    
    Public Function BeginAppPingZEP(ByVal AppPingZEPDotaz As zprava_zep_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AppPingZEP", New Object() {AppPingZEPDotaz}, callback, asyncState)
    End Function
    
    Public Function EndAppPingZEP(ByVal asyncResult As System.IAsyncResult) As zprava_bez_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),zprava_bez_odpoved_type)
    End Function
    
    Public Overloads Sub AppPingZEPAsync(ByVal AppPingZEPDotaz As zprava_zep_dotaz_type)
        Me.AppPingZEPAsync(AppPingZEPDotaz, Nothing)
    End Sub
    
    Public Overloads Sub AppPingZEPAsync(ByVal AppPingZEPDotaz As zprava_zep_dotaz_type, ByVal userState As Object)
        If (Me.AppPingZEPOperationCompleted Is Nothing) Then
            Me.AppPingZEPOperationCompleted = AddressOf Me.OnAppPingZEPOperationCompleted
        End If
        Me.InvokeAsync("AppPingZEP", New Object() {AppPingZEPDotaz}, Me.AppPingZEPOperationCompleted, userState)
    End Sub
    
    Private Sub OnAppPingZEPOperationCompleted(ByVal arg As Object)
        If (Not (Me.AppPingZEPCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler builds a new args object for each completion, so subscribers never share
            ' one between calls.
            RaiseEvent AppPingZEPCompleted(Me, New AppPingZEPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' StahnoutVydejePredepisujiciho takes davka_dokladu_dotaz_type, like
    ''' PripravitVydejePredepisujiciho, and returns stazeni_souboru_odpoved_type, like
    ''' StahnoutPruvodku.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("StahnoutVydejePredepisujiciho", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function StahnoutVydejePredepisujiciho(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal StazeniVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("StazeniVydejuPredepisujicihoOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> stazeni_souboru_odpoved_type
        ' The whole response is deserialized into objects before Invoke returns, so the caller
        ' receives it only once it has been read in full.
        Dim results() As Object = Me.Invoke("StahnoutVydejePredepisujiciho", New Object() {StazeniVydejuPredepisujicihoDotaz})
        Return CType(results(0),stazeni_souboru_odpoved_type)
    End Function
    
    Public Function BeginStahnoutVydejePredepisujiciho(ByVal StazeniVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("StahnoutVydejePredepisujiciho", New Object() {StazeniVydejuPredepisujicihoDotaz}, callback, asyncState)
    End Function
    
    Public Function EndStahnoutVydejePredepisujiciho(ByVal asyncResult As System.IAsyncResult) As stazeni_souboru_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),stazeni_souboru_odpoved_type)
    End Function
    
    Public Overloads Sub StahnoutVydejePredepisujicihoAsync(ByVal StazeniVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type)
        Me.StahnoutVydejePredepisujicihoAsync(StazeniVydejuPredepisujicihoDotaz, Nothing)
    End Sub
    
    Public Overloads Sub StahnoutVydejePredepisujicihoAsync(ByVal StazeniVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type, ByVal userState As Object)
        If (Me.StahnoutVydejePredepisujicihoOperationCompleted Is Nothing) Then
            Me.StahnoutVydejePredepisujicihoOperationCompleted = AddressOf Me.OnStahnoutVydejePredepisujicihoOperationCompleted
        End If
        Me.InvokeAsync("StahnoutVydejePredepisujiciho", New Object() {StazeniVydejuPredepisujicihoDotaz}, Me.StahnoutVydejePredepisujicihoOperationCompleted, userState)
    End Sub
    
    Private Sub OnStahnoutVydejePredepisujicihoOperationCompleted(ByVal arg As Object)
        If (Not (Me.StahnoutVydejePredepisujicihoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent StahnoutVydejePredepisujicihoCompleted(Me, New StahnoutVydejePredepisujicihoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' StahnoutPruvodku is the fifth operation that takes nacteni_dokladu_dotaz_type. It returns
    ''' stazeni_souboru_odpoved_type, the same type StahnoutVydejePredepisujiciho returns, under the
    ''' element StazeniPruvodkyOdpoved.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("StahnoutPruvodku", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function StahnoutPruvodku(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal StazeniPruvodkyDotaz As nacteni_dokladu_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("StazeniPruvodkyOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> stazeni_souboru_odpoved_type
        Dim results() As Object = Me.Invoke("StahnoutPruvodku", New Object() {StazeniPruvodkyDotaz})
        Return CType(results(0),stazeni_souboru_odpoved_type)
    End Function
    
    Public Function BeginStahnoutPruvodku(ByVal StazeniPruvodkyDotaz As nacteni_dokladu_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("StahnoutPruvodku", New Object() {StazeniPruvodkyDotaz}, callback, asyncState)
    End Function
    
    Public Function EndStahnoutPruvodku(ByVal asyncResult As System.IAsyncResult) As stazeni_souboru_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),stazeni_souboru_odpoved_type)
    End Function
    
    Public Overloads Sub StahnoutPruvodkuAsync(ByVal StazeniPruvodkyDotaz As nacteni_dokladu_dotaz_type)
        Me.StahnoutPruvodkuAsync(StazeniPruvodkyDotaz, Nothing)
    End Sub
    
    Public Overloads Sub StahnoutPruvodkuAsync(ByVal StazeniPruvodkyDotaz As nacteni_dokladu_dotaz_type, ByVal userState As Object)
        If (Me.StahnoutPruvodkuOperationCompleted Is Nothing) Then
            Me.StahnoutPruvodkuOperationCompleted = AddressOf Me.OnStahnoutPruvodkuOperationCompleted
        End If
        ' The completion for this call comes back through OnStahnoutPruvodkuOperationCompleted and
        ' StahnoutPruvodkuCompleted, and no other path.
        Me.InvokeAsync("StahnoutPruvodku", New Object() {StazeniPruvodkyDotaz}, Me.StahnoutPruvodkuOperationCompleted, userState)
    End Sub
    
    Private Sub OnStahnoutPruvodkuOperationCompleted(ByVal arg As Object)
        If (Not (Me.StahnoutPruvodkuCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent StahnoutPruvodkuCompleted(Me, New StahnoutPruvodkuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' ZmenitPredpis takes zmena_predpisu_erp_dotaz_type, which no other operation uses, and
    ''' returns ulozeni_dokladu_odpoved_type, like ZalozitPredpis and ZrusitPredpis.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("ZmenitPredpis", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ZmenitPredpis(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ByVal ZmenaPredpisuDotaz As zmena_predpisu_erp_dotaz_type) As <System.Xml.Serialization.XmlElementAttribute("ZmenaPredpisuOdpoved", [Namespace]:="http://www.sukl.cz/erp/201704", IsNullable:=true)> ulozeni_dokladu_odpoved_type
        ' As with ZalozitPredpis and ZrusitPredpis, a lost response leaves the caller unable to
        ' tell from this method alone whether the change was stored.
        Dim results() As Object = Me.Invoke("ZmenitPredpis", New Object() {ZmenaPredpisuDotaz})
        Return CType(results(0),ulozeni_dokladu_odpoved_type)
    End Function
    
    Public Function BeginZmenitPredpis(ByVal ZmenaPredpisuDotaz As zmena_predpisu_erp_dotaz_type, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ZmenitPredpis", New Object() {ZmenaPredpisuDotaz}, callback, asyncState)
    End Function
    
    Public Function EndZmenitPredpis(ByVal asyncResult As System.IAsyncResult) As ulozeni_dokladu_odpoved_type
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),ulozeni_dokladu_odpoved_type)
    End Function
    
    Public Overloads Sub ZmenitPredpisAsync(ByVal ZmenaPredpisuDotaz As zmena_predpisu_erp_dotaz_type)
        Me.ZmenitPredpisAsync(ZmenaPredpisuDotaz, Nothing)
    End Sub
    
    Public Overloads Sub ZmenitPredpisAsync(ByVal ZmenaPredpisuDotaz As zmena_predpisu_erp_dotaz_type, ByVal userState As Object)
        If (Me.ZmenitPredpisOperationCompleted Is Nothing) Then
            Me.ZmenitPredpisOperationCompleted = AddressOf Me.OnZmenitPredpisOperationCompleted
        End If
        Me.InvokeAsync("ZmenitPredpis", New Object() {ZmenaPredpisuDotaz}, Me.ZmenitPredpisOperationCompleted, userState)
    End Sub
    
    Private Sub OnZmenitPredpisOperationCompleted(ByVal arg As Object)
        If (Not (Me.ZmenitPredpisCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' This is the last per-operation handler; it follows the same check, cast and raise
            ' steps as all the others.
            RaiseEvent ZmenitPredpisCompleted(Me, New ZmenitPredpisCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows hides the base CancelAsync, which is Protected, and makes it Public by calling it
    ''' unchanged. It acts on pending calls started through the XxxAsync methods and does not affect
    ''' synchronous or Begin/End calls.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' The base method finds the pending call by its userState object, which is why only calls
        ' started with their own userState can be singled out for cancelling.
        MyBase.CancelAsync(userState)
    End Sub
End Class
