' Types of the DpnNotifikace service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnNotifikace
    
    ''' <summary>
    ''' With IsWrapped False the field below is itself the top element of the SOAP body, and its XML
    ''' namespace is IkreDpnNotifikace v1, taken from the member's Namespace argument.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratNotifikaceRequest
        
        ''' <summary>
        ''' Order 0 places this only member first, and the Namespace argument, not the class's
        ''' namespace, decides the element's XML namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1", Order:=0)>  _
        Public IkreDpnVratNotifikace As IkreDpnVratNotifikaceType
    End Class
    
    ''' <summary>
    ''' The reply's element is named IkreDpnVratNotifikaceOdpoved, not after the operation, and that
    ''' is the element a reader of the body must look for.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratNotifikaceResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1", Order:=0)>  _
        Public IkreDpnVratNotifikaceOdpoved As IkreDpnVratNotifikaceOdpovedType
    End Class
    
    ''' <summary>
    ''' The confirm pair mirrors the fetch pair above: one request element and one reply element
    ''' named ...Odpoved, both in the same namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPotvrdNotifikaceRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1", Order:=0)>  _
        Public IkreDpnPotvrdNotifikace As IkreDpnPotvrdNotifikaceType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPotvrdNotifikaceResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1", Order:=0)>  _
        Public IkreDpnPotvrdNotifikaceOdpoved As IkreDpnPotvrdNotifikaceOdpovedType
    End Class
End Namespace
