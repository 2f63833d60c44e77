Imports System.Xml.Serialization

Namespace NpPripravPodani

    ''' <summary>
    ''' Request message of operation IkreNpPripravPodaniRpop1: its body is the single element
    ''' named after the operation. XmlElement repeats the namespace, which Mono reads only from there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniRpop1Request

        ''' <summary>
        ''' Both attributes name the same namespace, so the WCF message layer and XmlSerializer
        ''' write the element the same way. Its content is an IkreNpPripravPodaniRpop1Type, and the
        ''' field name becomes the element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniRpop1 As IkreNpPripravPodaniRpop1Type
    End Class

    ''' <summary>
    ''' Request message for the Rpop2 operation, built like the Rpop1 one. It is unwrapped, so its
    ''' single body member sits directly in the SOAP body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniRpop2Request

        ''' <summary>
        ''' The field name IkreNpPripravPodaniRpop2 is the XML element name; renaming the field
        ''' would change the message the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniRpop2 As IkreNpPripravPodaniRpop2Type
    End Class

    ''' <summary>
    ''' Request message for the PtNp operation. Its one body member carries an
    ''' IkreNpPripravPodaniPtNpType in the same namespace as the other requests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniPtNpRequest

        ''' <summary>
        ''' Order 0 is the only body position used; with IsWrapped false no operation wrapper is
        ''' added around this element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniPtNp As IkreNpPripravPodaniPtNpType
    End Class

    ''' <summary>
    ''' Request message for the HolNp operation; it has the same unwrapped, one-member shape as the
    ''' other requests in this namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniHolNpRequest

        ''' <summary>
        ''' Element name, namespace and payload type must match what the service expects; the three
        ''' are tied together only by these attributes and the field name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniHolNp As IkreNpPripravPodaniHolNpType
    End Class

    ''' <summary>
    ''' Request message for the Rpdp1 operation; its payload type is the model that Rpop1Type
    ''' follows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniRpdp1Request

        ''' <summary>
        ''' This single body member is serialized by XmlSerializer through the XmlElement attribute
        ''' and placed first in the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniRpdp1 As IkreNpPripravPodaniRpdp1Type
    End Class

    ''' <summary>
    ''' Request message for the Rpdp2 operation; it is one unwrapped body element like its siblings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniRpdp2Request

        ''' <summary>
        ''' The payload is an IkreNpPripravPodaniRpdp2Type, written as element
        ''' IkreNpPripravPodaniRpdp2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniRpdp2 As IkreNpPripravPodaniRpdp2Type
    End Class

    ''' <summary>
    ''' Request message for the Pdp operation; it follows the same layout as the other seven
    ''' requests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniPdpRequest

        ''' <summary>
        ''' The element IkreNpPripravPodaniPdp holds an IkreNpPripravPodaniPdpType; with IsWrapped
        ''' false there is no operation wrapper around it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniPdp As IkreNpPripravPodaniPdpType
    End Class

    ''' <summary>
    ''' Request message for the Phdzd operation, the last of the eight request contracts in this
    ''' namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniPhdzdRequest

        ''' <summary>
        ''' The element IkreNpPripravPodaniPhdzd holds an IkreNpPripravPodaniPhdzdType; the name,
        ''' namespace and Order follow the same pattern as the other requests.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniPhdzd As IkreNpPripravPodaniPhdzdType
    End Class

    ''' <summary>
    ''' Reply message shared by all eight operations.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpPripravPodaniRpdp1Response

        ''' <summary>
        ''' The reply element IkreNpPripravPodaniOdpoved has the same name and namespace whichever
        ''' request was sent, so one reading path serves every operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
        Public IkreNpPripravPodaniOdpoved As IkreNpPripravPodaniOdpovedType

        ''' <summary>
        ''' A reply is read through this constructor; the body member stays Nothing until the
        ''' serializer fills it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Wraps an existing reply body. The parameter has the same name as the field, so Me. is
        ''' needed to set the field.
        ''' </summary>
        Public Sub New(ByVal IkreNpPripravPodaniOdpoved As IkreNpPripravPodaniOdpovedType)
            MyBase.New
            Me.IkreNpPripravPodaniOdpoved = IkreNpPripravPodaniOdpoved
        End Sub
    End Class

    ''' <summary>
    ''' Request body of one submission part, shaped like IkreNpPripravPodaniRpdp1Type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpop1Type
        Inherits IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' Backing field for PozadavekData; only the property setter writes it, and that setter
        ''' also raises PropertyChanged.
        ''' </summary>
        Private pozadavekDataField As IkreNpPripravPodaniRpop1DataType

        Private signatureField As SignatureType

        ''' <summary>
        ''' Order 0 places the request data first among this class's elements. Members inherited
        ''' from the base classes, such as the request header, are written before it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniRpop1DataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                ' Each assignment raises PropertyChanged with the literal property name, even if
                ' the value is unchanged; the string must be kept in step if the property is
                ' renamed.
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        ''' <summary>
        ''' Signature goes out in the XML-DSig namespace after PozadavekData. When it is Nothing,
        ''' XmlSerializer leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Rpop2 request body: the inherited header, then PozadavekData of its own data type, then an
    ''' optional Signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpop2Type
        Inherits IkreDpnPozadavekAbstractType

        Private pozadavekDataField As IkreNpPripravPodaniRpop2DataType

        Private signatureField As SignatureType

        ''' <summary>
        ''' Order 0 keeps the data before the signature; the two Order values here must stay
        ''' distinct and in this sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniRpop2DataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        ''' <summary>
        ''' The signature element is optional; a Nothing value produces no Signature element in the
        ''' XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' PtNp request body: the same two members as the other request bodies, with
    ''' IkreNpPripravPodaniPtNpDataType as its data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniPtNpType
        Inherits IkreDpnPozadavekAbstractType

        Private pozadavekDataField As IkreNpPripravPodaniPtNpDataType

        Private signatureField As SignatureType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniPtNpDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                ' The setter raises the event declared in IkrPozadavekAbstractType through its
                ' Protected RaisePropertyChanged.
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' HolNp request body, derived from the request abstract type like the other request bodies, so
    ''' it inherits the header and the verzeSluzby attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniHolNpType
        Inherits IkreDpnPozadavekAbstractType

        Private pozadavekDataField As IkreNpPripravPodaniHolNpDataType

        Private signatureField As SignatureType

        ''' <summary>
        ''' PozadavekData is of type IkreNpPripravPodaniHolNpDataType; XmlSerializer writes it after
        ''' the inherited header.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniHolNpDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Rpdp2 request body; its data type is IkreNpPripravPodaniRpdp2DataType, and otherwise it
    ''' matches its siblings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpdp2Type
        Inherits IkreDpnPozadavekAbstractType

        Private pozadavekDataField As IkreNpPripravPodaniRpdp2DataType

        Private signatureField As SignatureType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniRpdp2DataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        ''' <summary>
        ''' The xmldsig namespace on Signature differs from the class namespace, so this one element
        ''' is written with its own namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pdp request body; it is listed in the XmlInclude attributes of both abstract request
    ''' classes, so it can be written where those bases are declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniPdpType
        Inherits IkreDpnPozadavekAbstractType

        Private pozadavekDataField As IkreNpPripravPodaniPdpDataType

        Private signatureField As SignatureType

        ''' <summary>
        ''' Holds the Pdp-specific request content; Nothing leaves the element out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniPdpDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Phdzd request body, the last of the eight concrete request bodies listed in the XmlInclude
    ''' attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniPhdzdType
        Inherits IkreDpnPozadavekAbstractType

        Private pozadavekDataField As IkreNpPripravPodaniPhdzdDataType

        Private signatureField As SignatureType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniPhdzdDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                ' As in the other setters, the event name string must match the property name
                ' exactly for bound listeners.
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply body: header and statuses from the base, then the submission id and notice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniOdpovedType
        Inherits IkreDpnOdpovedAbstractType

        ''' <summary>
        ''' The reply body's only own member; any other reply content comes from
        ''' IkreDpnOdpovedAbstractType.
        ''' </summary>
        Private odpovedDataField As IkreNpPripravPodaniOdpovedDataType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkreNpPripravPodaniOdpovedDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                ' Setting OdpovedData raises the PropertyChanged event inherited from the reply
                ' base classes.
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XML signature element; the code never sets it, so it carries no members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Class SignatureType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' The types below repeat those of NpVratNeukonceneNp and NpVratPodani in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing field for KodSluzby, which is shared by request and reply headers through this
        ''' abstract base.
        ''' </summary>
        Private kodSluzbyField As String

        ''' <summary>
        ''' DataType "token" maps the string to the XML Schema token type; in code it stays a plain
        ''' String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)>  _
        Public Property KodSluzby() As String
            Get
                Return Me.kodSluzbyField
            End Get
            Set
                Me.kodSluzbyField = value
                Me.RaisePropertyChanged("KodSluzby")
            End Set
        End Property

        ''' <summary>
        ''' The event is declared here, at the root of the header classes; derived headers raise it
        ''' through the Protected method below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters can call it without
        ''' checking for subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType

        Private pozadavekInfoField As PozadavekInfoType

        Private klientInfoField As KlientInfoType

        ''' <summary>
        ''' PozadavekInfo comes first among this class's elements, after the KodSluzby element
        ''' inherited from the base.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set
                Me.pozadavekInfoField = value
                Me.RaisePropertyChanged("PozadavekInfo")
            End Set
        End Property

        ''' <summary>
        ''' KlientInfo follows PozadavekInfo; a Nothing value leaves it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property KlientInfo() As KlientInfoType
            Get
                Return Me.klientInfoField
            End Get
            Set
                Me.klientInfoField = value
                Me.RaisePropertyChanged("KlientInfo")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The XmlInclude list lets XmlSerializer accept the intermediate abstract type and all eight
    ''' request bodies wherever this base is declared, marking the concrete one with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpop1Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpop2Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPtNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniHolNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpdp1Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpdp2Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPdpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPhdzdType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private verzeSluzbyField As String

        ''' <summary>
        ''' XmlAttribute writes verzeSluzby as an attribute of the request element instead of a
        ''' child element. The lower-case property name is the attribute name, so it must not be
        ''' changed. A Nothing value writes no attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property

        ''' <summary>
        ''' Root of the request hierarchy: setters in each request body raise this one event through
        ''' RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Middle layer of the request hierarchy: it adds the request header, and each of the eight
    ''' concrete bodies derives from it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpop1Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpop2Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPtNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniHolNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpdp1Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpdp2Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPdpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPhdzdType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType

        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

        ''' <summary>
        ''' XmlSerializer writes base class members first, so PozadavekHlavicka precedes the
        ''' concrete body's PozadavekData and Signature.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
            Get
                Return Me.pozadavekHlavickaField
            End Get
            Set
                Me.pozadavekHlavickaField = value
                Me.RaisePropertyChanged("PozadavekHlavicka")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply metadata with four elements in the fixed order Cas, Status, PozadavekId, OdpovedId.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class OdpovedInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private casField As Date

        Private statusField As StatusType

        Private pozadavekIdField As String

        Private odpovedIdField As String

        ''' <summary>
        ''' Cas has no DataType, so it is written as a full date and time. As a value type with no
        ''' Specified flag it is always written, as Date.MinValue if never set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Cas() As Date
            Get
                Return Me.casField
            End Get
            Set
                Me.casField = value
                Me.RaisePropertyChanged("Cas")
            End Set
        End Property

        ''' <summary>
        ''' The status object with its result code and details; a Nothing value leaves the element
        ''' out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Status() As StatusType
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
                Me.RaisePropertyChanged("Status")
            End Set
        End Property

        ''' <summary>
        ''' Identifier strings; a Nothing value omits the element, while an empty string writes an
        ''' empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PozadavekId() As String
            Get
                Return Me.pozadavekIdField
            End Get
            Set
                Me.pozadavekIdField = value
                Me.RaisePropertyChanged("PozadavekId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property OdpovedId() As String
            Get
                Return Me.odpovedIdField
            End Get
            Set
                Me.odpovedIdField = value
                Me.RaisePropertyChanged("OdpovedId")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private vysledekKodField As StatusKodType

        Private vysledekDetailField As StatusTypeVysledekDetail()

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As StatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property

        ''' <summary>
        ''' With no array wrapper, each array item becomes its own VysledekDetail element directly
        ''' inside the status. A Nothing or empty array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As StatusTypeVysledekDetail()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' AnonymousType true gives this class no named schema type; it describes only the inline
    ''' content of the VysledekDetail elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private chybaSubKodField As ChybaSubKodType

        Private popisField As String

        ''' <summary>
        ''' ChybaSubKod is written before Popis, as their Order values require.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ChybaSubKod() As ChybaSubKodType
            Get
                Return Me.chybaSubKodField
            End Get
            Set
                Me.chybaSubKodField = value
                Me.RaisePropertyChanged("ChybaSubKod")
            End Set
        End Property

        ''' <summary>
        ''' Free-text description of one detail entry; Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZmenaHospitalizaceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private hospitalizaceOdField As Date

        Private hospitalizaceDoField As Date

        Private hospitalizaceDoSpecifiedField As Boolean

        ''' <summary>
        ''' DataType "date" writes only the calendar date, with no time. HospitalizaceOd has no
        ''' Specified flag, so it is always written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property HospitalizaceOd() As Date
            Get
                Return Me.hospitalizaceOdField
            End Get
            Set
                Me.hospitalizaceOdField = value
                Me.RaisePropertyChanged("HospitalizaceOd")
            End Set
        End Property

        ''' <summary>
        ''' HospitalizaceDo is optional: it is written only when HospitalizaceDoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property HospitalizaceDo() As Date
            Get
                Return Me.hospitalizaceDoField
            End Get
            Set
                Me.hospitalizaceDoField = value
                Me.RaisePropertyChanged("HospitalizaceDo")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, but XmlSerializer uses it by its name.
        ''' HospitalizaceDo is written only when the flag is True, and reading sets the flag True
        ''' when the element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HospitalizaceDoSpecified() As Boolean
            Get
                Return Me.hospitalizaceDoSpecifiedField
            End Get
            Set
                Me.hospitalizaceDoSpecifiedField = value
                Me.RaisePropertyChanged("HospitalizaceDoSpecified")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PrevzetiDoPeceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private prevzetiDoPeceField As PriznakType

        Private datumZmenyField As Date

        Private datumZmenySpecifiedField As Boolean

        Private lekarPredalField As LekarType

        ''' <summary>
        ''' PrevzetiDoPece comes first in the element order, before the change date and the
        ''' handing-over doctor.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PrevzetiDoPece() As PriznakType
            Get
                Return Me.prevzetiDoPeceField
            End Get
            Set
                Me.prevzetiDoPeceField = value
                Me.RaisePropertyChanged("PrevzetiDoPece")
            End Set
        End Property

        ''' <summary>
        ''' DatumZmeny is written as a date only, and only when DatumZmenySpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumZmeny() As Date
            Get
                Return Me.datumZmenyField
            End Get
            Set
                Me.datumZmenyField = value
                Me.RaisePropertyChanged("DatumZmeny")
            End Set
        End Property

        ''' <summary>
        ''' Set it to True together with DatumZmeny, or the date will not be sent; after reading, it
        ''' tells whether the date was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumZmenySpecified() As Boolean
            Get
                Return Me.datumZmenySpecifiedField
            End Get
            Set
                Me.datumZmenySpecifiedField = value
                Me.RaisePropertyChanged("DatumZmenySpecified")
            End Set
        End Property

        ''' <summary>
        ''' LekarPredal is the last element; a Nothing value leaves it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property LekarPredal() As LekarType
            Get
                Return Me.lekarPredalField
            End Get
            Set
                Me.lekarPredalField = value
                Me.RaisePropertyChanged("LekarPredal")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZmenaDiagnozyType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private datumZmenyField As Date

        Private kodDiagnozyField As String

        ''' <summary>
        ''' This DatumZmeny has no Specified partner, so it is always written; a value never set
        ''' goes out as the date part of Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumZmeny() As Date
            Get
                Return Me.datumZmenyField
            End Get
            Set
                Me.datumZmenyField = value
                Me.RaisePropertyChanged("DatumZmeny")
            End Set
        End Property

        ''' <summary>
        ''' The diagnosis code follows the date; Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property KodDiagnozy() As String
            Get
                Return Me.kodDiagnozyField
            End Get
            Set
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' As in the other classes, this only forwards the name to any attached PropertyChanged
        ''' handlers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
