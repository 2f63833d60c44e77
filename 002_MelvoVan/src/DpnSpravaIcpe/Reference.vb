' Data classes that XmlSerializer maps to and from the XML messages for the Zneplatni, Vrat and
' Vytvor Icpe operations. Each request derives from IkrPozadavekAbstractType through
' IkreDpnPozadavekAbstractType, which adds a header of type IkreDpnPozadavekHlavickaType, and each
' concrete request or response adds one typed PozadavekData or OdpovedData payload. XmlInclude
' attributes on the abstract bases tell the serializer which subclasses may stand in for them, and
' Order attributes fix the element sequence within each class. Every setter stores its value and
' then raises PropertyChanged through a RaisePropertyChanged helper inherited from its root class.
' Optional dates use paired Specified flags.
Option Strict On
Option Explicit On


Namespace DpnSpravaIcpe
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for ChybaSubKod, written as the first child element (Order 0), ahead of
        ''' Popis.
        ''' </summary>
        Private chybaSubKodField As ChybaSubKodType
        
        ''' <summary>
        ''' Backing field for Popis; it stays Nothing until set, and the serializer leaves out a
        ''' string element whose value is Nothing.
        ''' </summary>
        Private popisField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ChybaSubKod() As ChybaSubKodType
            Get
                Return Me.chybaSubKodField
            End Get
            Set
                Me.chybaSubKodField = value
                ' Raised on every assignment, even when the new value equals the old one, because
                ' no comparison is made first.
                Me.RaisePropertyChanged("ChybaSubKod")
            End Set
        End Property
        
        '''<remarks/>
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
        
        ''' <summary>
        ''' VB backs this event with the hidden field PropertyChangedEvent, which
        ''' RaisePropertyChanged reads below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Both setters call this with a literal property name, so renaming a property means
        ''' updating its string too, or listeners that match on the name stop seeing it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the null test and the call cannot leave a null delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the event field is Nothing, so setters on an object no one
            ' listens to just store the value.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread and finish before the setter
                ' returns.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Partial Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for KodSluzby; DataType token maps this string to the XML Schema token
        ''' type rather than plain string.
        ''' </summary>
        Private kodSluzbyField As String
        
        '''<remarks/>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' IkreDpnPozadavekHlavickaType calls this inherited helper from its setters, so its
        ''' notifications come through the event declared in this base.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Partial Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType
        
        ''' <summary>
        ''' Order numbering restarts in each class, so this Order 0 does not clash with the
        ''' inherited KodSluzby, which also uses Order 0.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType
        
        ''' <summary>
        ''' Backing field for KlientInfo, written after PozadavekInfo because of Order 1; Nothing
        ''' leaves the element out.
        ''' </summary>
        Private klientInfoField As KlientInfoType
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkreDpnZneplatniIcpeOdpovedType
        Inherits IkreDpnOdpovedAbstractType
        
        ''' <summary>
        ''' Response payload. The setter's RaisePropertyChanged comes from the base chain, so this
        ''' class declares no event of its own.
        ''' </summary>
        Private odpovedDataField As IkrDpnZneplatniIcpeVystupDataType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnZneplatniIcpeVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkreDpnVratIcpeOdpovedType
        Inherits IkreDpnOdpovedAbstractType
        
        ''' <summary>
        ''' Same shape as the Zneplatni response, but typed to IkrDpnVratIcpeVystupDataType, so the
        ''' serializer reads the element content into that class.
        ''' </summary>
        Private odpovedDataField As IkrDpnVratIcpeVystupDataType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnVratIcpeVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkreDpnVytvorIcpeOdpovedType
        Inherits IkreDpnOdpovedAbstractType
        
        ''' <summary>
        ''' Payload of the Vytvor response, typed to IkrDpnVytvorIcpeVystupDataType.
        ''' </summary>
        Private odpovedDataField As IkrDpnVytvorIcpeVystupDataType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnVytvorIcpeVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnZneplatniIcpeVstupDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratIcpeVstupDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVytvorIcpeVstupDataType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public MustInherit Class IkrPozadavekDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The class declares no data members, only notification plumbing, so the three VstupData
        ''' subclasses can share one declared type. The XmlInclude list above names them, which lets
        ''' a property typed as this abstract class be serialized with an xsi:type that tells a
        ''' reader which subclass to create.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkrDpnZneplatniIcpeVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Sole input of the Zneplatni request: the Icpe string, written as element Icpe at Order
        ''' 0.
        ''' </summary>
        Private icpeField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkrDpnVratIcpeVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' IcoPzs is written before Icpe because of Order 0 and 1; changing these values changes
        ''' the element sequence on the wire.
        ''' </summary>
        Private icoPzsField As String
        
        ''' <summary>
        ''' Same element name as in IkrDpnZneplatniIcpeVstupDataType but a separate declaration, so
        ''' the two classes share no base property for it.
        ''' </summary>
        Private icpeField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IcoPzs() As String
            Get
                Return Me.icoPzsField
            End Get
            Set
                Me.icoPzsField = value
                Me.RaisePropertyChanged("IcoPzs")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnZneplatniIcpeType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratIcpeType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVytvorIcpeType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written as an XML attribute on the request's root element rather than as a child, so it
        ''' takes no part in the Order sequence; a value of Nothing omits the attribute.
        ''' </summary>
        Private verzeSluzbyField As String
        
        '''<remarks/>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' IkreDpnPozadavekAbstractType and the three concrete request classes all raise their
        ''' notifications through this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnZneplatniIcpeType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratIcpeType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVytvorIcpeType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Partial Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType
        
        ''' <summary>
        ''' Declared once here, so all three concrete requests inherit the header and serialize it
        ''' at the same place.
        ''' </summary>
        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkreDpnZneplatniIcpeType
        Inherits IkreDpnPozadavekAbstractType
        
        ''' <summary>
        ''' Typed payload; because Order restarts in each class, its Order 0 sits after the
        ''' inherited PozadavekHlavicka and does not compete with it.
        ''' </summary>
        Private pozadavekDataField As IkrDpnZneplatniIcpeVstupDataType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnZneplatniIcpeVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnSpravaIcpe:v1")>  _
    Partial Public Class IkreDpnVratIcpeType
        Inherits IkreDpnPozadavekAbstractType
        
        ''' <summary>
        ''' Backing field for the Vrat request payload, which carries both IcoPzs and Icpe.
        ''' </summary>
        Private pozadavekDataField As IkrDpnVratIcpeVstupDataType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVratIcpeVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class ZmenaMistaPobytuType
        Inherits AdresaDpnType
        
        ''' <summary>
        ''' Date is a value type, so this field is never Nothing; PlatnostOdSpecified, not the date
        ''' value, decides whether the element is written.
        ''' </summary>
        Private platnostOdField As Date
        
        ''' <summary>
        ''' False by default, so a new object omits PlatnostOd until a caller sets this flag to
        ''' True.
        ''' </summary>
        Private platnostOdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional end date, handled like PlatnostOd and written after it at Order 1.
        ''' </summary>
        Private platnostDoField As Date
        
        ''' <summary>
        ''' False by default; unless it is set to True along with PlatnostDo, the end date is left
        ''' out of the XML even when PlatnostDo holds a value.
        ''' </summary>
        Private platnostDoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property PlatnostOd() As Date
            Get
                Return Me.platnostOdField
            End Get
            Set
                ' With DataType date, only the date part is written, so a value that has a time of
                ' day loses it and reads back as that date at midnight.
                Me.platnostOdField = value
                Me.RaisePropertyChanged("PlatnostOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PlatnostOdSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML. The serializer checks it before
                ' writing PlatnostOd and sets it to True when it reads a PlatnostOd element.
                Return Me.platnostOdFieldSpecified
            End Get
            Set
                Me.platnostOdFieldSpecified = value
                Me.RaisePropertyChanged("PlatnostOdSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property PlatnostDo() As Date
            Get
                Return Me.platnostDoField
            End Get
            Set
                Me.platnostDoField = value
                Me.RaisePropertyChanged("PlatnostDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PlatnostDoSpecified() As Boolean
            Get
                ' Setting this flag without assigning PlatnostDo writes whatever PlatnostDo holds,
                ' which on a fresh object is the default Date value.
                Return Me.platnostDoFieldSpecified
            End Get
            Set
                Me.platnostDoFieldSpecified = value
                Me.RaisePropertyChanged("PlatnostDoSpecified")
            End Set
        End Property
    End Class
End Namespace
