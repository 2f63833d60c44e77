' Declares the WCF client contract for one SOAP operation, sent either blocking or through a
' Task-returning Async twin with the same Action, along with single-member enums used in its XML
' messages. Each enum has exactly one member, so that member is also the default value 0. Casting
' any other integer to one of these types gives a value with no XML name, which XmlSerializer
' cannot write.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace EETService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Enum BkpDigestType
        
        SHA1
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Enum BkpEncodingType
        
        base16
    End Enum
    
    ''' <summary>
    ''' This contract sets no Name, so its port type name defaults to the interface name EET.
    ''' ConfigurationName is what a configured endpoint's contract must match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3", ConfigurationName:="EETService.EET")>  _
    Public Interface EET
        
        ''' <summary>
        ''' Unlike the other contracts, the Action here is a full URI rather than a bare name, and
        ''' that exact string is sent as the SOAP action. No known types are registered.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://fs.mfcr.cz/eet/OdeslaniTrzby", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function OdeslaniTrzby(ByVal request As OdeslaniTrzbyRequest) As OdeslaniTrzbyResponse
        
        ''' <summary>
        ''' Async twin of OdeslaniTrzby, paired with it by name and the shared Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://fs.mfcr.cz/eet/OdeslaniTrzby", ReplyAction:="*")>  _
        Function OdeslaniTrzbyAsync(ByVal request As OdeslaniTrzbyRequest) As System.Threading.Tasks.Task(Of OdeslaniTrzbyResponse)
        
    End Interface
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Enum PkpCipherType
        
        RSA2048
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Enum PkpDigestType
        
        SHA256
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Enum PkpEncodingType
        
        base64
    End Enum
    
End Namespace
