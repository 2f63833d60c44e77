' Defines the XML-serializable object model of a response message. It has an abstract root with a
' version attribute, a response header with request, client and reply sections, and status records
' with repeated detail entries. XmlSerializer builds and reads these objects through their public
' properties, writing each element in its declared Order and in the namespace given by the type or
' element attribute. Every setter stores the value and then calls its class's
' RaisePropertyChanged, so any INotifyPropertyChanged listener hears each assignment. Derived
' classes share their base's event and raiser, while unrelated classes each keep their own.
Imports System
Imports System.Xml.Serialization

Namespace DpnVratPodani
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPodaniOdpovedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniOdpovedType))>  _
    Partial Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The class is MustInherit, so XmlSerializer only creates the concrete subtypes named in
        ''' its XmlInclude list. When one of them is serialized through a base-typed reference, an
        ''' xsi:type attribute is written. This field is written as an XML attribute on the message
        ''' element, not as a child element. When it is Nothing, the attribute is left out.
        ''' </summary>
        Private verzeSluzbyField As String
        
        '''<summary>
        '''Verze služby.
        '''</summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' verzeSluzby inside the event sees the new value. There is no comparison with the
                ' old value, so assigning the same string twice raises the event twice.
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property
        
        ''' <summary>
        ''' VB creates a hidden PropertyChangedEvent field for this event, and RaisePropertyChanged
        ''' reads that field. IkreDpnOdpovedAbstractType and its subtypes have no event of their
        ''' own. Their setters raise through this one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected so subclasses can report their own property names through the
        ''' shared event. The name is a literal string in each setter. If a property is renamed, the
        ''' string must change with it, or bound listeners will react to a name that no longer
        ''' exists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The handler list is copied to a local first. If another thread removes the last
            ' handler between the check and the call, the local still holds the old delegate, so
            ' the invoke never runs on Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' VB binds Is tighter than Not, so this reads as "handler is not Nothing". When nobody
            ' has subscribed, the setter only stores the value. That is the case while
            ' XmlSerializer fills an object it has just constructed.
            If (Not (propertyChanged) Is Nothing) Then
                ' All subscribed handlers run in subscription order with Me as sender. If a
                ' handler throws, the exception leaves the setter, but the field has already been
                ' changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Abstract univerzální odpověď z IKRESu
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPodaniOdpovedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPodaniOdpovedType))>  _
    Partial Public MustInherit Class IkreDpnOdpovedAbstractType
        Inherits IkrOdpovedAbstractType
        
        ''' <summary>
        ''' When this is Nothing, the OdpovedHlavicka element is omitted. Because of Order 0, it is
        ''' written before AplikacniStatus whenever both are set.
        ''' </summary>
        Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
        
        ''' <summary>
        ''' The AplikacniStatus element is declared in the IkrMessageTypes namespace, while this
        ''' class's own type namespace is IkreDpnMessages. The element name therefore resolves in
        ''' the other namespace. Changing that Namespace argument changes the element name on the
        ''' wire, and existing messages would no longer be read into this property.
        ''' </summary>
        Private aplikacniStatusField As AplikacniStatusType
        
        '''<summary>
        '''Definice hlavičky zprávy
        '''</summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
            Get
                Return Me.odpovedHlavickaField
            End Get
            Set
                Me.odpovedHlavickaField = value
                ' This raise goes through the root class's PropertyChanged. A listener on the
                ' response object hears that the header reference was replaced, but not changes
                ' made inside the header object.
                Me.RaisePropertyChanged("OdpovedHlavicka")
            End Set
        End Property
        
        '''<summary>
        '''Aplikační status zprávy
        '''</summary>
        <System.Xml.Serialization.XmlElementAttribute("AplikacniStatus", Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>  _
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
    
    '''<summary>
    '''Abstraktní hlavička požadavku na podání.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Partial Public Class IkreDpnOdpovedHlavickaType
        Inherits IkreHlavickaAbstractType
        
        ''' <summary>
        ''' The header's elements come out as the inherited KodSluzby first, then PozadavekInfo,
        ''' KlientInfo, OdpovedInfo and JednotneEvidencniCislo. Base members precede derived ones,
        ''' even though both KodSluzby and PozadavekInfo carry Order 0.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType
        
        Private klientInfoField As KlientInfoType
        
        Private odpovedInfoField As OdpovedInfoType
        
        ''' <summary>
        ''' This is plain String with no DataType, so the text is written and read as an ordinary
        ''' xs:string. When it is Nothing, the element is omitted.
        ''' </summary>
        Private jednotneEvidencniCisloField As String
        
        '''<summary>
        '''Tag PozadavekInfo/Cas obsahuje čas vytvoření záznamu v evidenci příjmu databoxu žadatele 
        '''o vrácení daně (ODIS), vyplněný dle SZD.
        '''
        '''PozadavekInfo/DuvodUcel identifikuje důvod vytvoření požadavku a je stanoven v 
        '''souladu s bisiness pravidly pro danou ISED službu.
        '''
        '''PozadavekInfo/KanalId identifikuje dle Číselníku kanálů aplikační rozhraní, 
        '''v němž byl požadavek vytvořen.
        '''
        '''PozadavekInfo/VstupniKanalId identifikuje dle Číselníku kanálů aplikační rozhraní, 
        '''v němž byl požadavek přijat.
        '''
        '''Detailní sémantika je uvedena v SD-13.03.08 Rozhraní IS E-služeb.
        '''
        '''Tag OdpovedInfo/Cas obsahuje čas vytvoření potvrzení o přijetí dávky v Evidenci 
        '''příjmu databoxu žadatele o vrácení daně (ODIS).
        '''
        '''OdpovedInfo/Status vyjadřuje výsledek zpracování požadavku z pohledu Evidence 
        '''příjmu databoxu žadatele o vrácení daně (ODIS), tj. informuje o akceptaci 
        '''plátcem daně v daném období, o evidenci tohoto žádosti o vrácení daně v ODIS.
        '''
        '''Tag OdpovedInfo/PozadavekId identifikuje požadavek, na který jsou OdpovedInfo 
        '''generovány. PozadavekId je unikátní ve světě DPN pouze v kombinaci s 
        '''PozadavekInfo/Cas.
        '''
        '''Tag OdpovedInfo/OdpovedId je nezáporné číslo.
        '''
        '''Detailní sémantika je uvedena v SD-13.03.08 Rozhraní IS E-služeb.
        '''Tag JednotneEvidencniCislo identifikuje jednoznačně podání žádosti o vrácení 
        '''daně, a to navzdory tomu, že může být v systému FORIS obsaženo vícekrát 
        '''(opakovaná podání).
        '''
        '''Tag KlientInfo v této odpovědi je vždy buď odpovědí na TypKlienta dle 
        '''odpovídajícího požadavku, nebo KOO.
        '''</summary>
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
        
        '''<summary>
        '''Tag KlientInfo obsahuje informaci o klientovi, od kterého zpráva vychází, 
        '''popř. o webové službě (COO/KOO).
        '''</summary>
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
        
        ''' <summary>
        ''' Order 2 places OdpovedInfo between KlientInfo and JednotneEvidencniCislo. XmlSerializer
        ''' requires every serialized member of a class to have an explicit Order once one does, so
        ''' a new property here needs one too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property OdpovedInfo() As OdpovedInfoType
            Get
                Return Me.odpovedInfoField
            End Get
            Set
                Me.odpovedInfoField = value
                Me.RaisePropertyChanged("OdpovedInfo")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last element of the header. A new element after it needs Order 4 or higher
        ''' to keep the existing sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property JednotneEvidencniCislo() As String
            Get
                Return Me.jednotneEvidencniCisloField
            End Get
            Set
                Me.jednotneEvidencniCisloField = value
                Me.RaisePropertyChanged("JednotneEvidencniCislo")
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Tag PozadavekInfo/Cas obsahuje čas vytvoření záznamu v evidenci příjmu databoxu žadatele 
    '''o vrácení daně (ODIS), vyplněný dle SZD.
    '''
    '''PozadavekInfo/DuvodUcel identifikuje důvod vytvoření požadavku a je stanoven v souladu s 
    '''bisiness pravidly pro danou ISED službu.
    '''
    '''PozadavekInfo/KanalId identifikuje dle Číselníku kanálů aplikační rozhraní, 
    '''v němž byl požadavek vytvořen.
    '''
    '''PozadavekInfo/VstupniKanalId identifikuje dle Číselníku kanálů aplikační rozhraní, 
    '''v němž byl požadavek přijat.
    '''
    '''Detailní sémantika je uvedena v SD-13.03.08 Rozhraní IS E-služeb.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PozadavekInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type with no companion Specified flag. The Cas element is therefore
        ''' always written, holding Date's default value if Cas was never assigned.
        ''' </summary>
        Private casField As Date
        
        Private duvodUcelField As String
        
        Private popisField As String
        
        Private vstupniKanalIdField As KanalIdType
        
        Private pozadovanyVystupniKanalIdField As KanalIdType
        
        ''' <summary>
        ''' XmlSerializer writes Date as xs:dateTime and keeps its Kind. A Utc value gets a trailing
        ''' Z, a Local value gets its offset, and an Unspecified value gets neither. The sender must
        ''' choose the Kind deliberately.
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
        ''' When this is Nothing, the element is omitted. Otherwise the text is written unchanged at
        ''' position 1, after Cas.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DuvodUcel() As String
            Get
                Return Me.duvodUcelField
            End Get
            Set
                Me.duvodUcelField = value
                Me.RaisePropertyChanged("DuvodUcel")
            End Set
        End Property
        
        ''' <summary>
        ''' Popis comes between DuvodUcel and VstupniKanalId. Moving its Order would change the
        ''' element sequence the reader expects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property VstupniKanalId() As KanalIdType
            Get
                Return Me.vstupniKanalIdField
            End Get
            Set
                Me.vstupniKanalIdField = value
                Me.RaisePropertyChanged("VstupniKanalId")
            End Set
        End Property
        
        ''' <summary>
        ''' This has the same type as VstupniKanalId but is a separate element, written last at
        ''' Order 4.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PozadovanyVystupniKanalId() As KanalIdType
            Get
                Return Me.pozadovanyVystupniKanalIdField
            End Get
            Set
                Me.pozadovanyVystupniKanalIdField = value
                Me.RaisePropertyChanged("PozadovanyVystupniKanalId")
            End Set
        End Property
        
        ''' <summary>
        ''' PozadavekInfoType does not derive from the root or header classes, so it has its own
        ''' event. Changing Cas on a nested PozadavekInfo notifies only listeners of this object,
        ''' not those of the header that holds it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' As in the root class, nothing is raised while no handler is attached.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Tag KlientInfo obsahuje informaci o klientovi, od kterého zpráva vychází, 
    '''popř. o webové službě (COO/KOO).
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class KlientInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This holds the client-type element, written first at Order 0.
        ''' </summary>
        Private typKlientaField As TypKlientaType
        
        Private klientIdField As String
        
        Private jmenoUzivateleField As String
        
        Private organizaceInfoField As KlientInfoTypeOrganizaceInfo
        
        Private identifikatorDatoveSchrankyField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property TypKlienta() As TypKlientaType
            Get
                Return Me.typKlientaField
            End Get
            Set
                Me.typKlientaField = value
                Me.RaisePropertyChanged("TypKlienta")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType token declares the schema type as xs:token while the value stays a String. The
        ''' setter stores whatever text it is given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=1)>  _
        Public Property KlientId() As String
            Get
                Return Me.klientIdField
            End Get
            Set
                Me.klientIdField = value
                Me.RaisePropertyChanged("KlientId")
            End Set
        End Property
        
        ''' <summary>
        ''' When this is Nothing, the element is omitted. Otherwise it is written between KlientId
        ''' and OrganizaceInfo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property JmenoUzivatele() As String
            Get
                Return Me.jmenoUzivateleField
            End Get
            Set
                Me.jmenoUzivateleField = value
                Me.RaisePropertyChanged("JmenoUzivatele")
            End Set
        End Property
        
        ''' <summary>
        ''' This nested object maps to an anonymous schema type, so its XML has no type name of its
        ''' own and appears only inside KlientInfo. Replacing the object raises here, but editing
        ''' its fields raises only on the nested object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property OrganizaceInfo() As KlientInfoTypeOrganizaceInfo
            Get
                Return Me.organizaceInfoField
            End Get
            Set
                Me.organizaceInfoField = value
                Me.RaisePropertyChanged("OrganizaceInfo")
            End Set
        End Property
        
        ''' <summary>
        ''' This is another token-typed String, written last at Order 4.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=4)>  _
        Public Property IdentifikatorDatoveSchranky() As String
            Get
                Return Me.identifikatorDatoveSchrankyField
            End Get
            Set
                Me.identifikatorDatoveSchrankyField = value
                Me.RaisePropertyChanged("IdentifikatorDatoveSchranky")
            End Set
        End Property
        
        ''' <summary>
        ''' This event is separate from the header's. Listeners must subscribe to each
        ''' KlientInfoType they want to follow.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Tag KlientInfo obsahuje informaci o klientovi, od kterého zpráva vychází, 
    '''popř. o webové službě (COO/KOO).
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class KlientInfoTypeOrganizaceInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All four organisation fields are Strings. Each one is omitted from the XML when it is
        ''' Nothing.
        ''' </summary>
        Private nazevOrganizaceField As String
        
        Private iCOField As String
        
        Private variabilniSymbolField As String
        
        Private cisloCertifikatuField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property NazevOrganizace() As String
            Get
                Return Me.nazevOrganizaceField
            End Get
            Set
                Me.nazevOrganizaceField = value
                Me.RaisePropertyChanged("NazevOrganizace")
            End Set
        End Property
        
        ''' <summary>
        ''' ICO has no DataType, so it is written as ordinary text, and the code applies no format
        ''' or length rule.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ICO() As String
            Get
                Return Me.iCOField
            End Get
            Set
                Me.iCOField = value
                Me.RaisePropertyChanged("ICO")
            End Set
        End Property
        
        ''' <summary>
        ''' The schema type is declared as nonNegativeInteger, but the property holds text. The
        ''' setter accepts any string, including one with a sign or letters, and stores it
        ''' unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=2)>  _
        Public Property VariabilniSymbol() As String
            Get
                Return Me.variabilniSymbolField
            End Get
            Set
                Me.variabilniSymbolField = value
                Me.RaisePropertyChanged("VariabilniSymbol")
            End Set
        End Property
        
        ''' <summary>
        ''' This is written last inside OrganizaceInfo, after VariabilniSymbol.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CisloCertifikatu() As String
            Get
                Return Me.cisloCertifikatuField
            End Get
            Set
                Me.cisloCertifikatuField = value
                Me.RaisePropertyChanged("CisloCertifikatu")
            End Set
        End Property
        
        ''' <summary>
        ''' This has the same notification pattern as the other classes. It is raised only for this
        ''' organisation object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Odpověď o přijetí
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class OdpovedInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Like PozadavekInfoType.Cas, this Date has no Specified flag and is always serialized.
        ''' Its Kind decides whether Z or an offset appears in the text.
        ''' </summary>
        Private casField As Date
        
        ''' <summary>
        ''' When this is Nothing, no Status element is written.
        ''' </summary>
        Private statusField As StatusType
        
        Private pozadavekIdField As String
        
        Private odpovedIdField As String
        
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
        ''' This is plain text with no DataType. The code keeps it exactly as given and does not
        ''' pair it with PozadavekInfo.Cas.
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
        
        ''' <summary>
        ''' This is held as String, so the code does not enforce the numeric range described for it
        ''' in the header's summary.
        ''' </summary>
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
        
        ''' <summary>
        ''' This event is independent of the header's. Changing Status here is not reported to
        ''' listeners of the enclosing IkreDpnOdpovedHlavickaType.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Status zprávy
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class StatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This holds the main result code, written first at Order 0.
        ''' </summary>
        Private vysledekKodField As StatusKodType
        
        ''' <summary>
        ''' This array holds the detail entries. It may be Nothing, empty, or any length.
        ''' </summary>
        Private vysledekDetailField() As StatusTypeVysledekDetail
        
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
        ''' There is no XmlArray attribute, so there is no wrapper element. Each array item becomes
        ''' a VysledekDetail sibling directly after VysledekKod. For example, an array of 2 yields
        ''' two VysledekDetail elements. Nothing or an empty array yields none. On reading, the
        ''' serializer builds an array from however many siblings it finds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As StatusTypeVysledekDetail()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                ' Only replacing the whole array raises the event. Writing into a slot such as
                ' VysledekDetail(0) bypasses this setter, so listeners are not told.
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Status zprávy
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This holds the detail sub-code, written first at Order 0 inside each VysledekDetail.
        ''' </summary>
        Private chybaSubKodField As ChybaSubKodType
        
        ''' <summary>
        ''' This text describes the detail entry. When it is Nothing, the Popis element is omitted.
        ''' </summary>
        Private popisField As String
        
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
        ''' Order 1 places Popis after ChybaSubKod within each detail entry.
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
        
        ''' <summary>
        ''' Each detail entry has its own event. A listener on StatusType does not hear edits made
        ''' to one of its entries.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Abstraktní hlavička začátku a konce služby WS a IE*
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType))>  _
    Partial Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' KodSluzby is the only member of this base class and is written first in every derived
        ''' header. The XmlInclude list lets XmlSerializer accept the named subtypes wherever this
        ''' base type is declared.
        ''' </summary>
        Private kodSluzbyField As String
        
        ''' <summary>
        ''' DataType token marks the schema type as xs:token, but the String is stored unchanged.
        ''' Order 0 here counts only within this class, and derived members follow it.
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
        ''' IkreDpnOdpovedHlavickaType has no event of its own. Its setters raise through this
        ''' event, so one subscription covers both KodSluzby and the derived header properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Subclasses call this with their own property names. Only the name string differs between
        ''' calls, and the sender is always the header instance.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The handlers run synchronously inside the setter that caused the change.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
