' Adds a header and an application status to the base response. Both are announced through the
' inherited RaisePropertyChanged, so one event covers inherited and new properties alike. The
' XmlInclude list repeats the three concrete responses so that serializing through this type also
' resolves them.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnSpravaIcpe
<Serializable>
<XmlInclude(GetType(IkreDpnZneplatniIcpeOdpovedType))>
<XmlInclude(GetType(IkreDpnVratIcpeOdpovedType))>
<XmlInclude(GetType(IkreDpnVytvorIcpeOdpovedType))>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
Public MustInherit Class IkreDpnOdpovedAbstractType
    Inherits IkrOdpovedAbstractType

    Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
    Private aplikacniStatusField As AplikacniStatusType

    <XmlElement(Order:=0)>
    Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
        Get
            Return Me.odpovedHlavickaField
        End Get
        Set
            Me.odpovedHlavickaField = value
            Me.RaisePropertyChanged("OdpovedHlavicka")
        End Set
    End Property

    ''' <summary>
    ''' The element is placed in the IkrMessageTypes namespace, matching AplikacniStatusType's own
    ''' XmlType, while OdpovedHlavicka stays in this class's IkreDpnMessages namespace.
    ''' </summary>
    <XmlElement([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>
    Public Property AplikacniStatus() As AplikacniStatusType
        Get
            Return Me.aplikacniStatusField
        End Get
        Set
            Me.aplikacniStatusField = value
            Me.RaisePropertyChanged("AplikacniStatus")
        End Set
    End Property

End Class
End Namespace
