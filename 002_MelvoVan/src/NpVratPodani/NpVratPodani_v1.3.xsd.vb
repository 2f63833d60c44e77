' Defines the XML-serializable object model for the NpVratPodani request and response messages:
' request envelopes, their query-data payloads, response envelopes, a header hierarchy and a
' status block. XmlSerializer drives it. XmlInclude lists on the abstract bases let a member typed
' as a base hold any listed subtype, which is written with an xsi:type. Order values fix the
' element sequence inside each class, and inherited members are written before the derived class's
' own. A request is a concrete envelope such as IkreNpVratDetailPodaniType that carries a
' PozadavekHlavicka header and a PozadavekData payload, while responses wrap an OdpovedData
' payload. Every setter stores its value and then raises PropertyChanged with the property's name
' through the RaisePropertyChanged helper at the root of its hierarchy.
Namespace NpVratPodani

    ''' <summary>
    ''' Status block made of one VysledekKod followed by zero or more VysledekDetail entries.
    ''' XmlType fixes the qualified type name that xsi:type and schema matching use, so changing its
    ''' namespace changes which XML the serializer accepts for this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class StatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing store for VysledekKod; only the property setter should write it, because
        ''' assigning the field directly skips the change notification.
        ''' </summary>
        Private vysledekKodField As StatusKodType

        ''' <summary>
        ''' Because the element attribute names each item VysledekDetail, the items are written as
        ''' repeated sibling elements with no wrapper element, and a Nothing array writes none.
        ''' Replacing an item inside the existing array raises nothing; only assigning a whole new
        ''' array does.
        ''' </summary>
        Private vysledekDetailField() As StatusTypeVysledekDetail

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property VysledekKod() As StatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set
                Me.vysledekKodField = value
                ' Raised on every assignment, even when the new value equals the old one, so
                ' listeners must tolerate repeated notifications with no actual change.
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>
        Public Property VysledekDetail() As StatusTypeVysledekDetail()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                Me.vysledekDetailField = value
                ' The literal must match the property name exactly. If the property is renamed
                ' without updating it, bindings listen for a name that never arrives.
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property

        ''' <summary>
        ''' One event serves this class and anything derived from it. A VB event can only be raised
        ''' inside its declaring class, so subclasses reach it through RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Single funnel for notifications: every setter calls it after storing the new value, so
        ''' handlers always read the updated property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field VB creates for the PropertyChanged
            ' event. Copying it to a local means a handler removed on another thread after the
            ' check cannot leave the call made on Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the invocation is skipped, so an
            ' unobserved instance pays only for this test.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread, and this includes
                ' deserialization, when XmlSerializer assigns each property. An exception thrown
                ' by a handler stops any later handlers and propagates out of the setter.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' AnonymousType:=True gives this class no named schema type of its own; it only describes
        ''' the content of each VysledekDetail element inside StatusType, pairing a ChybaSubKod with
        ''' a Popis.
        ''' </summary>
        Private chybaSubKodField As ChybaSubKodType

        ''' <summary>
        ''' A Nothing Popis is left out of the output entirely rather than written as an empty
        ''' element.
        ''' </summary>
        Private popisField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property ChybaSubKod() As ChybaSubKodType
            Get
                Return Me.chybaSubKodField
            End Get
            Set
                Me.chybaSubKodField = value
                ' Raised even when the same code is assigned again; there is no equality check
                ' before notifying.
                Me.RaisePropertyChanged("ChybaSubKod")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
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
        ''' This root has no common base with StatusType, so it declares its own event and helper
        ''' with the same behaviour.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same snapshot-then-invoke pattern as in StatusType; any change to notification behaviour
        ''' has to be repeated in each root class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType)),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
    Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Root of the header hierarchy. Its XmlInclude list lets a member typed as this base be
        ''' read from an element whose xsi:type names either listed header subtype. MustInherit
        ''' means the serializer cannot create it without such a type name. KodSluzby is the one
        ''' element common to all headers.
        ''' </summary>
        Private kodSluzbyField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)>
        Public Property KodSluzby() As String
            Get
                Return Me.kodSluzbyField
            End Get
            Set
                ' DataType token maps the value to xs:token in the schema. The setter stores any
                ' string exactly as given and does no trimming or validation of its own.
                Me.kodSluzbyField = value
                Me.RaisePropertyChanged("KodSluzby")
            End Set
        End Property

        ''' <summary>
        ''' Subscribers to this event also receive the notifications raised by the header
        ''' subclasses' setters.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Called by IkreDpnPozadavekHlavickaType as well as by KodSluzby, so all header properties
        ''' report through this one event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
    Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType

        ''' <summary>
        ''' Request header. When serialized, the inherited KodSluzby element comes first, then
        ''' PozadavekInfo and KlientInfo. The Order values 0 and 1 here count only within this class
        ''' and do not clash with the base's Order 0.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType

        ''' <summary>
        ''' Left Nothing, the KlientInfo element is omitted, since the element attribute does not
        ''' request nil output.
        ''' </summary>
        Private klientInfoField As KlientInfoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set
                Me.pozadavekInfoField = value
                ' Resolves to IkreHlavickaAbstractType's helper, so one subscription on a header
                ' instance covers both the inherited and the header-specific properties.
                Me.RaisePropertyChanged("PozadavekInfo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratDetailPripaduOdpovedType
        Inherits IkreDpnOdpovedAbstractType

        ''' <summary>
        ''' Response envelope whose single own element is an OdpovedData of type
        ''' IkreNpVratDetailPripaduVystupDataType, written after whatever IkreDpnOdpovedAbstractType
        ''' contributes.
        ''' </summary>
        Private odpovedDataField As IkreNpVratDetailPripaduVystupDataType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property OdpovedData() As IkreNpVratDetailPripaduVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                Me.odpovedDataField = value
                ' Raised only when a new payload object is assigned; edits made inside the payload
                ' notify on the payload itself, not on this envelope.
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratDetailPodaniOdpovedType
        Inherits IkreDpnOdpovedAbstractType

        ''' <summary>
        ''' Same shape as the other response envelopes, differing only in the payload type
        ''' IkreNpVratDetailPodaniVystupDataType, which fixes what the OdpovedData element
        ''' deserializes into.
        ''' </summary>
        Private odpovedDataField As IkreNpVratDetailPodaniVystupDataType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property OdpovedData() As IkreNpVratDetailPodaniVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                Me.odpovedDataField = value
                ' Uses the RaisePropertyChanged inherited from the response base; this class
                ' declares no event of its own.
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratPodaniOdpovedType
        Inherits IkreDpnOdpovedAbstractType

        ''' <summary>
        ''' Response envelope carrying IkreNpVratPodaniVystupDataType as OdpovedData; its Order 0
        ''' ranks it only among this class's members.
        ''' </summary>
        Private odpovedDataField As IkreNpVratPodaniVystupDataType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property OdpovedData() As IkreNpVratPodaniVystupDataType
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPripaduDataType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPodaniDataType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleCislaRozhodnutiDataType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleRcDataType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleIcpeDataType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPozadavekAbstractType)),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public MustInherit Class IkrPozadavekDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged


        ''' <summary>
        ''' Payload root with no data of its own. It exists so that a member typed as it can hold
        ''' any subtype in its XmlInclude list, and so that every payload class shares this
        ''' PropertyChanged plumbing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every payload setter, including those in IkreNpPozadavekAbstractType and its
        ''' descendants, reports through here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratDetailPripaduDataType
        Inherits IkrPozadavekDataAbstractType

        ''' <summary>
        ''' Payload written as Icpe then CisloRozhodnuti. A member left Nothing is omitted, so a
        ''' payload with only Icpe set serializes as a single child element.
        ''' </summary>
        Private icpeField As String

        Private cisloRozhodnutiField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                ' Literal must stay in step with the property name; the same name is reused in
                ' several payload classes, but each instance raises only on its own event.
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratDetailPodaniDataType
        Inherits IkrPozadavekDataAbstractType

        ''' <summary>
        ''' Payload written as Icpe then IdPodani. It repeats Icpe itself instead of inheriting it,
        ''' so a change to Icpe here does not reach the other payload classes.
        ''' </summary>
        Private icpeField As String

        Private idPodaniField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property IdPodani() As String
            Get
                Return Me.idPodaniField
            End Get
            Set
                Me.idPodaniField = value
                ' Notifies even if IdPodani is set to the value it already holds.
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratPodaniDleCislaRozhodnutiDataType
        Inherits IkrPozadavekDataAbstractType

        ''' <summary>
        ''' Repeats Icpe, TypPodani and Strankovani directly rather than deriving from
        ''' IkreNpPozadavekAbstractType, so edits to that base do not reach this class. For example,
        ''' Icpe and CisloRozhodnuti set, two TypPodani items and Strankovani set produce five child
        ''' elements: Icpe, CisloRozhodnuti, TypPodani, TypPodani, Strankovani.
        ''' </summary>
        Private icpeField As String

        Private cisloRozhodnutiField As String

        ''' <summary>
        ''' Unbounded list written as repeated TypPodani elements with no wrapper. A Nothing array
        ''' and a zero-length array both produce no TypPodani elements.
        ''' </summary>
        Private typPodaniField() As TypPodaniNpType

        ''' <summary>
        ''' Comes last in the output because of Order 3. Left Nothing, the element is omitted.
        ''' </summary>
        Private strankovaniField As StrankovaniType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("TypPodani", Order:=2)>
        Public Property TypPodani() As TypPodaniNpType()
            Get
                Return Me.typPodaniField
            End Get
            Set
                Me.typPodaniField = value
                ' Raised only when the array reference is replaced, not when an element inside it
                ' changes.
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property Strankovani() As StrankovaniType
            Get
                Return Me.strankovaniField
            End Get
            Set
                Me.strankovaniField = value
                Me.RaisePropertyChanged("Strankovani")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratPodaniDleRcDataType
        Inherits IkrPozadavekDataAbstractType

        ''' <summary>
        ''' Five ordered members. Order keeps all TypPodani items before any DruhDavkyNp item, so
        ''' items from two lists are never interleaved in the output.
        ''' </summary>
        Private icpeField As String

        Private rodneCisloField As String

        Private typPodaniField() As TypPodaniNpType

        ''' <summary>
        ''' Second unbounded list, written as repeated DruhDavkyNp elements between the TypPodani
        ''' run and Strankovani.
        ''' </summary>
        Private druhDavkyNpField() As DruhDavkyNpType

        Private strankovaniField As StrankovaniType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set
                Me.rodneCisloField = value
                ' Stored as an arbitrary string; the setter applies no format checks.
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("TypPodani", Order:=2)>
        Public Property TypPodani() As TypPodaniNpType()
            Get
                Return Me.typPodaniField
            End Get
            Set
                Me.typPodaniField = value
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DruhDavkyNp", Order:=3)>
        Public Property DruhDavkyNp() As DruhDavkyNpType()
            Get
                Return Me.druhDavkyNpField
            End Get
            Set
                Me.druhDavkyNpField = value
                ' Assigning Nothing clears the list and still raises the notification.
                Me.RaisePropertyChanged("DruhDavkyNp")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property Strankovani() As StrankovaniType
            Get
                Return Me.strankovaniField
            End Get
            Set
                Me.strankovaniField = value
                Me.RaisePropertyChanged("Strankovani")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public MustInherit Class IkreNpPozadavekAbstractType
        Inherits IkrPozadavekDataAbstractType

        ''' <summary>
        ''' Abstract payload base holding Icpe, TypPodani and Strankovani. Because base members
        ''' serialize first, any subclass's own elements follow these three. It is MustInherit, so
        ''' reading one requires an xsi:type naming a concrete subtype.
        ''' </summary>
        Private icpeField As String

        ''' <summary>
        ''' Repeated TypPodani elements placed between Icpe and Strankovani by Order 1.
        ''' </summary>
        Private typPodaniField() As TypPodaniNpType

        Private strankovaniField As StrankovaniType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("TypPodani", Order:=1)>
        Public Property TypPodani() As TypPodaniNpType()
            Get
                Return Me.typPodaniField
            End Get
            Set
                Me.typPodaniField = value
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Strankovani() As StrankovaniType
            Get
                Return Me.strankovaniField
            End Get
            Set
                Me.strankovaniField = value
                ' Reaches IkrPozadavekDataAbstractType's helper, so the three shared properties
                ' notify through the same event as the subclass members.
                Me.RaisePropertyChanged("Strankovani")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPripaduType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPodaniType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleCislaRozhodnutiType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleRcType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleIcpeType)),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Root of the request envelopes. Its XmlInclude list names the concrete request types, so
        ''' a member typed as this root can be written and read as any of them, with xsi:type
        ''' telling them apart.
        ''' </summary>
        Private verzeSluzbyField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                ' XmlAttribute makes this an attribute named verzeSluzby on the request element
                ' rather than a child element. A Nothing value leaves the attribute out.
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property

        ''' <summary>
        ''' One event for the whole request hierarchy; the envelope subclasses declare none of their
        ''' own.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Snapshot-then-invoke like the other roots; IkreDpnPozadavekAbstractType and the concrete
        ''' requests call it from their setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPripaduType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPodaniType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleCislaRozhodnutiType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleRcType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniDleIcpeType)),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType

        ''' <summary>
        ''' Adds the header to every concrete request. Such a request serializes verzeSluzby as an
        ''' attribute, then PozadavekHlavicka, then its own PozadavekData. Both elements carry Order
        ''' 0, but the orders are counted per class and base members come first.
        ''' </summary>
        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
            Get
                Return Me.pozadavekHlavickaField
            End Get
            Set
                Me.pozadavekHlavickaField = value
                ' Resolves to IkrPozadavekAbstractType's helper.
                Me.RaisePropertyChanged("PozadavekHlavicka")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratDetailPripaduType
        Inherits IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' Concrete request whose payload is typed exactly as IkreNpVratDetailPripaduDataType, so
        ''' deserialization creates that class for PozadavekData without needing an xsi:type.
        ''' </summary>
        Private pozadavekDataField As IkreNpVratDetailPripaduDataType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekData() As IkreNpVratDetailPripaduDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                ' Raised only on assigning a new payload; changes inside the payload notify on the
                ' payload object and are not forwarded to this envelope.
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratDetailPodaniType
        Inherits IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' Concrete request pairing the inherited header with an IkreNpVratDetailPodaniDataType
        ''' payload; it adds no members beyond PozadavekData.
        ''' </summary>
        Private pozadavekDataField As IkreNpVratDetailPodaniDataType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekData() As IkreNpVratDetailPodaniDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                ' Notifies even when the same payload instance is assigned again.
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>
    Public Class IkreNpVratPodaniDleCislaRozhodnutiType
        Inherits IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' Concrete request pairing the header with an IkreNpVratPodaniDleCislaRozhodnutiDataType
        ''' payload. For example, verzeSluzby set plus a header and a payload produce one attribute
        ''' and then two child elements, in header-then-payload order.
        ''' </summary>
        Private pozadavekDataField As IkreNpVratPodaniDleCislaRozhodnutiDataType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekData() As IkreNpVratPodaniDleCislaRozhodnutiDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                ' Same per-envelope notification as the other concrete requests; nothing
                ' propagates up from the payload's own PropertyChanged.
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class


End Namespace
