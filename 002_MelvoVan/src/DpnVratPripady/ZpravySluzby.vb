' Types of the DpnVratPripady service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnVratPripady
    
    ''' <summary>
    ''' Request for cases by Icpe. With IsWrapped false the field below is the whole SOAP body, with
    ''' no wrapper element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPripadyDleIcpeRequest
        
        ''' <summary>
        ''' Field name and namespace fix the body element name IkreDpnVratPripadyDleIcpe in the
        ''' IkreDpnVratPripady schema namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1", Order:=0)>  _
        Public IkreDpnVratPripadyDleIcpe As IkreDpnVratPripadyDleIcpeType
    End Class
    
    ''' <summary>
    ''' Reply message whose bare body holds only the answer element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPripadyDleIcpeResponse
        
        ''' <summary>
        ''' Filled from the body element IkreDpnVratPripadyOdpoved.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1", Order:=0)>  _
        Public IkreDpnVratPripadyOdpoved As IkreDpnVratPripadyOdpovedType
    End Class
    
    ''' <summary>
    ''' Request for cases by Rc, built the same way as the Icpe request.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPripadyDleRcRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1", Order:=0)>  _
        Public IkreDpnVratPripadyDleRc As IkreDpnVratPripadyDleRcType
    End Class
    
    ''' <summary>
    ''' Request for other cases (Cizi) by Rc, with its own body element and type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratCiziPripadyDleRcRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1", Order:=0)>  _
        Public IkreDpnVratCiziPripadyDleRc As IkreDpnVratCiziPripadyDleRcType
    End Class
    
    ''' <summary>
    ''' Request for one case by decision number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPripadDleCislaRozhodnutiRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1", Order:=0)>  _
        Public IkreDpnVratPripadDleCislaRozhodnuti As IkreDpnVratPripadDleCislaRozhodnutiType
    End Class
    
    ''' <summary>
    ''' Request for another case (Cizi) by decision number, with its own element name in the same
    ''' schema namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratCiziPripadDleCislaRozhodnutiRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1", Order:=0)>  _
        Public IkreDpnVratCiziPripadDleCislaRozhodnuti As IkreDpnVratCiziPripadDleCislaRozhodnutiType
    End Class
End Namespace
