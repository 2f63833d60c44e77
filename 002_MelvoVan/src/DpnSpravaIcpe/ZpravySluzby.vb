' Types of the DpnSpravaIcpe service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnSpravaIcpe
    
    ''' <summary>
    ''' With IsWrapped set to false, the SOAP body carries only the IkreDpnVytvorIcpe element, in
    ''' the namespace named on the member, and no wrapper element named after the operation. Each of
    ''' the six message classes here has one body member at Order 0: one request class and one
    ''' response class for each of three operations.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVytvorIcpeRequest
        
        ''' <summary>
        ''' The element name comes from the field name, so renaming IkreDpnVytvorIcpe changes the
        ''' XML element the service receives, not just the VB identifier.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1", Order:=0)>  _
        Public IkreDpnVytvorIcpe As IkreDpnVytvorIcpeType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVytvorIcpeResponse
        
        ''' <summary>
        ''' After the call, read the service's answer from this field. Its element name also comes
        ''' from the field name, so the field must keep the name the response schema uses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1", Order:=0)>  _
        Public IkreDpnVytvorIcpeOdpoved As IkreDpnVytvorIcpeOdpovedType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratIcpeRequest
        
        ''' <summary>
        ''' Same shape as the create request. Only the field name and its payload type decide which
        ''' operation's body element is written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1", Order:=0)>  _
        Public IkreDpnVratIcpe As IkreDpnVratIcpeType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratIcpeResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1", Order:=0)>  _
        Public IkreDpnVratIcpeOdpoved As IkreDpnVratIcpeOdpovedType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnZneplatniIcpeRequest
        
        ''' <summary>
        ''' The request for the third operation follows the same single-element pattern. Its field
        ''' name becomes the body element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1", Order:=0)>  _
        Public IkreDpnZneplatniIcpe As IkreDpnZneplatniIcpeType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnZneplatniIcpeResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1", Order:=0)>  _
        Public IkreDpnZneplatniIcpeOdpoved As IkreDpnZneplatniIcpeOdpovedType
    End Class
    
    ''' <summary>
    ''' XmlSerializer writes the elements inherited from IkreDpnPozadavekAbstractType before
    ''' PozadavekData, because base-class elements come first. The Order values therefore rank
    ''' members only within each class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Public Class IkreDpnVytvorIcpeType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnVytvorIcpeVstupDataType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVytvorIcpeVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                ' The setter stores the value before it raises the notification, so a handler that
                ' reads PozadavekData already sees the new value. Keep the string literal in step
                ' with the property name when renaming.
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Public Class IkrDpnVytvorIcpeVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' RegistraceIcpe is the only element of this payload type. A Nothing value is left out of
        ''' the XML rather than written as an empty element.
        ''' </summary>
        Private registraceIcpeField As RegistraceIcpeType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RegistraceIcpe() As RegistraceIcpeType
            Get
                Return Me.registraceIcpeField
            End Get
            Set
                Me.registraceIcpeField = value
                Me.RaisePropertyChanged("RegistraceIcpe")
            End Set
        End Property
    End Class
End Namespace
