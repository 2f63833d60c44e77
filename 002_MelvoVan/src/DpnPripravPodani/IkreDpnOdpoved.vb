' Defines classes that XmlSerializer maps to and from a response message. The concrete
' IkreDpnPripravPodaniOdpovedType adds OdpovedData to an abstract response that carries
' OdpovedHlavicka and AplikacniStatus. The header class inherits KodSluzby from an abstract header
' and adds PozadavekInfo, KlientInfo, OdpovedInfo and JednotneEvidencniCislo. OdpovedInfo in turn
' holds a Status made of a result code and a list of detail entries. The serializer writes and
' expects child elements in the declared Order, with inherited elements first. Every setter stores
' the value and then calls RaisePropertyChanged with the property's name, so listeners see each
' assignment.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace DpnPripravPodani
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
	 XmlInclude(GetType(IkreDpnPripravPodaniOdpovedType))>  _
	Public MustInherit Partial Class IkreDpnOdpovedAbstractType
		Inherits IkrOdpovedAbstractType
		
		''' <summary>
		''' Stays Nothing until it is set or read from XML. The element is not marked nullable, so
		''' XmlSerializer leaves out a Nothing header instead of writing an empty one.
		''' </summary>
		Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
		
		''' <summary>
		''' Its property places this element in the IkrMessageTypes namespace rather than the
		''' class's own IkreDpnMessages namespace, so the XML must match that namespace for it to be
		''' read back.
		''' </summary>
		Private aplikacniStatusField As AplikacniStatusType
		
		'''<remarks/>
		<System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
		Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
			Get
				' The stored reference is returned directly, so a caller that modifies the
				' returned header changes this response without this object raising
				' PropertyChanged.
				Return Me.odpovedHlavickaField
			End Get
			Set
				Me.odpovedHlavickaField = value
				' The event is raised after the store, so a handler that reads OdpovedHlavicka
				' already sees the new value. No equality check is made, so assigning the same
				' header again still notifies.
				Me.RaisePropertyChanged("OdpovedHlavicka")
			End Set
		End Property
		
		'''<remarks/>
		<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>  _
		Public Property AplikacniStatus() As AplikacniStatusType
			Get
				Return Me.aplikacniStatusField
			End Get
			Set
				' RaisePropertyChanged is not declared in this part of the class, so what it does
				' is defined where it is inherited or declared.
				Me.aplikacniStatusField = value
				Me.RaisePropertyChanged("AplikacniStatus")
			End Set
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
	Partial Public Class IkreDpnOdpovedHlavickaType
		Inherits IkreHlavickaAbstractType
		
		''' <summary>
		''' Adds request, client and response details to the inherited KodSluzby. XmlSerializer
		''' writes KodSluzby first and then these four in Order 0 to 3, because base members come
		''' before derived ones and Order counts only within each class.
		''' </summary>
		Private pozadavekInfoField As PozadavekInfoType
		
		Private klientInfoField As KlientInfoType
		
		Private odpovedInfoField As OdpovedInfoType
		
		''' <summary>
		''' Mapped as a plain xs:string with no DataType, so the .NET side places no length or
		''' format limit on it; a Nothing value omits the element.
		''' </summary>
		Private jednotneEvidencniCisloField As String
		
		'''<remarks/>
		<System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
		Public Property PozadavekInfo() As PozadavekInfoType
			Get
				Return Me.pozadavekInfoField
			End Get
			Set
				Me.pozadavekInfoField = value
				' This goes through IkreHlavickaAbstractType.RaisePropertyChanged, so listeners
				' subscribe to the single PropertyChanged event declared in that base.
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
	Partial Public Class PozadavekInfoType
		Implements System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' Date is a value type, so Cas is never Nothing. An unset instance holds Date's default
		''' value, and XmlSerializer still writes it because this part declares no CasSpecified
		''' companion to suppress it.
		''' </summary>
		Private casField As Date
		
		Private duvodUcelField As String
		
		Private popisField As String
		
		Private vstupniKanalIdField As KanalIdType
		
		''' <summary>
		''' Uses the same KanalIdType as VstupniKanalId. Order 3 and 4 put the input channel before
		''' this one in the XML.
		''' </summary>
		Private pozadovanyVystupniKanalIdField As KanalIdType
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		''' This class inherits nothing that supplies the event, so it declares and raises its own;
		''' the other standalone classes below repeat the same pattern.
		''' </summary>
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		''' <summary>
		''' Protected so that a subclass or another partial part can notify for its own properties.
		''' Passing Me as the sender lets one shared handler tell which instance changed.
		''' </summary>
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			' RaiseEvent does nothing when no handler is attached, so XmlSerializer can fill a
			' fresh object through the setters without any listener reacting.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
	Partial Public Class KlientInfoType
		Implements System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' TypKlienta is written first, then the identifiers and the OrganizaceInfo block, in Order
		''' 0 to 4; any reference member left as Nothing is skipped.
		''' </summary>
		Private typKlientaField As TypKlientaType
		
		''' <summary>
		''' KlientId and IdentifikatorDatoveSchranky are mapped as xs:token, while JmenoUzivatele
		''' stays a plain xs:string.
		''' </summary>
		Private klientIdField As String
		
		Private jmenoUzivateleField As String
		
		''' <summary>
		''' Its class is an anonymous schema type, so it appears only nested inside KlientInfo, and
		''' its class name is never emitted as a schema type name.
		''' </summary>
		Private organizaceInfoField As KlientInfoTypeOrganizaceInfo
		
		Private identifikatorDatoveSchrankyField As String
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
	Partial Public Class KlientInfoTypeOrganizaceInfo
		Implements System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' Four strings written in Order 0 to 3; any that are left as Nothing are omitted from the
		''' XML.
		''' </summary>
		Private nazevOrganizaceField As String
		
		Private iCOField As String
		
		''' <summary>
		''' The schema type is nonNegativeInteger, but the field is a String, so the .NET side
		''' applies no numeric range or size limit to the value.
		''' </summary>
		Private variabilniSymbolField As String
		
		Private cisloCertifikatuField As String
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
	Partial Public Class OdpovedInfoType
		Implements System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' A separate field from PozadavekInfoType.Cas, with the same value-type rule: it is always
		''' written, holding the default Date when it was never set.
		''' </summary>
		Private casField As Date
		
		''' <summary>
		''' A Nothing status drops the whole Status element, including its result code and details.
		''' </summary>
		Private statusField As StatusType
		
		Private pozadavekIdField As String
		
		''' <summary>
		''' Both IDs are plain strings, and nothing in these classes ties PozadavekId to any other
		''' value, so the caller has to keep them consistent.
		''' </summary>
		Private odpovedIdField As String
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
		
		'''<remarks/>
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
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
	Partial Public Class StatusType
		Implements System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' The result code is written before any VysledekDetail entries because of Order 0.
		''' </summary>
		Private vysledekKodField As StatusKodType
		
		''' <summary>
		''' XmlElement names each item VysledekDetail and there is no XmlArray attribute, so the
		''' serializer writes one VysledekDetail element per item directly inside Status, with no
		''' wrapper. For example, two items give two sibling VysledekDetail elements after
		''' VysledekKod. A Nothing or empty array writes none.
		''' </summary>
		Private vysledekDetailField() As StatusTypeVysledekDetail
		
		'''<remarks/>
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
		
		'''<remarks/>
		<System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
		Public Property VysledekDetail() As StatusTypeVysledekDetail()
			Get
				Return Me.vysledekDetailField
			End Get
			Set
				Me.vysledekDetailField = value
				' Only replacing the whole array raises the event. Changing an element inside the
				' existing array goes through no setter here, so it does not notify.
				Me.RaisePropertyChanged("VysledekDetail")
			End Set
		End Property
		
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
	Partial Public Class StatusTypeVysledekDetail
		Implements System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' One detail entry: a sub-code plus a text. As an anonymous schema type, it exists only as
		''' an item of StatusType.VysledekDetail.
		''' </summary>
		Private chybaSubKodField As ChybaSubKodType
		
		Private popisField As String
		
		'''<remarks/>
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
		
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
	 XmlInclude(GetType(IkreDpnOdpovedHlavickaType)),  _
	 XmlInclude(GetType(IkreDpnPozadavekHlavickaType))>  _
	Public MustInherit Partial Class IkreHlavickaAbstractType
		Implements System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' The one field shared by both header classes. As a base member, it is written before any
		''' field of IkreDpnOdpovedHlavickaType or IkreDpnPozadavekHlavickaType. The XmlInclude
		''' attributes register those two subclasses so the serializer can handle them through this
		''' MustInherit type.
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
		
		''' <summary>
		''' Declared once here. Both header subclasses raise it through the Protected
		''' RaisePropertyChanged below instead of declaring their own event.
		''' </summary>
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
	Partial Public Class IkreDpnPozadavekHlavickaType
		Inherits IkreHlavickaAbstractType
		
		''' <summary>
		''' Shares PozadavekInfoType and KlientInfoType with the response header but has no
		''' OdpovedInfo or JednotneEvidencniCislo. Both elements follow the inherited KodSluzby in
		''' the XML.
		''' </summary>
		Private pozadavekInfoField As PozadavekInfoType
		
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
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
	Partial Public Class IkreDpnPripravPodaniOdpovedType
		Inherits IkreDpnOdpovedAbstractType
		
		''' <summary>
		''' The payload of the concrete response, placed in the IkreDpnPripravPodani namespace and
		''' written after the inherited OdpovedHlavicka and AplikacniStatus. Because
		''' IkreDpnOdpovedAbstractType registers this class with XmlInclude, a member typed as that
		''' abstract class can carry it, marked with xsi:type.
		''' </summary>
		Private odpovedDataField As IkrDpnPripravPodaniVystupDataType
		
		'''<remarks/>
		<System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
		Public Property OdpovedData() As IkrDpnPripravPodaniVystupDataType
			Get
				Return Me.odpovedDataField
			End Get
			Set
				Me.odpovedDataField = value
				' This class declares no RaisePropertyChanged, so the call resolves to the
				' inherited one, the same as in IkreDpnOdpovedAbstractType.
				Me.RaisePropertyChanged("OdpovedData")
			End Set
		End Property
	End Class
End Namespace
