' Types of the DpnVratZamestnavatelePojistence service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnVratZamestnavatelePojistence
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratZamestnavatelePojistenceRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratZamestnavatelePojistence:v1", Order:=0)>  _
        Public IkreDpnVratZamestnavatelePojistence As IkreDpnVratZamestnavatelePojistenceType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratZamestnavatelePojistenceResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratZamestnavatelePojistence:v1", Order:=0)>  _
        Public IkreDpnVratZamestnavatelePojistenceOdpoved As IkreDpnVratZamestnavatelePojistenceOdpovedType
    End Class
End Namespace
