' Maps submission records and service responses onto .NET objects that XmlSerializer reads and
' writes, and lets each object notify listeners of changes through INotifyPropertyChanged. Every
' property pairs a private backing field with a setter that stores the value first and then raises
' PropertyChanged with the property's own name, so listeners see each assignment, including those
' made while deserializing. The XmlType namespace on each class decides which XML namespace its
' child elements use, and the Order values fix the sequence in which those elements are written.
' The response hierarchy runs from an abstract root carrying a version attribute, through a layer
' adding a header and an application status, down to a status holding one result code plus a flat
' list of detail entries.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace NpPripravPodani
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Partial Public Class PodaniNpType
        Inherits MelvoVan.NpPripravPodani.IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' Identifier of the submission, written first (Order 0) inside the IkreNpMessages
        ''' namespace set on the class.
        ''' </summary>
        Private idPodaniField As String
        
        ''' <summary>
        ''' Typed as TypPodaniNpType; the serializer writes whatever text that type maps the stored
        ''' value to.
        ''' </summary>
        Private typPodaniField As TypPodaniNpType
        
        Private druhDavkyNpField As DruhDavkyNpType
        
        ''' <summary>
        ''' Kept as free text with no DataType, so the serializer applies no format check to it.
        ''' </summary>
        Private cisloRozhodnutiField As String
        
        ''' <summary>
        ''' Held as a plain String, so separators or leading zeros in the input come back exactly as
        ''' they were read.
        ''' </summary>
        Private rodneCisloField As String
        
        Private jmenoField As String
        
        Private prijmeniField As String
        
        ''' <summary>
        ''' Status is free text here rather than a typed code, so any value in the XML is accepted
        ''' on read.
        ''' </summary>
        Private stavPodaniField As String
        
        ''' <summary>
        ''' No Specified companion exists for this field in this class, so an unset value is the
        ''' Date default (1 January of year 1) rather than absent.
        ''' </summary>
        Private datumVystaveniField As Date
        
        ''' <summary>
        ''' Same default rule as datumVystaveniField; the two fields differ only in the XML date
        ''' type each is written as.
        ''' </summary>
        Private datumPrijetiField As Date
        
        ''' <summary>
        ''' Written only when opravnePodaniFieldSpecified is True; on its own, the value here has no
        ''' effect on the output.
        ''' </summary>
        Private opravnePodaniField As PriznakType
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with OpravnePodani by the "Specified" suffix: when False
        ''' the element is left out on write, and after a read it is True only if the element was
        ''' present.
        ''' </summary>
        Private opravnePodaniFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IdPodani() As String
            Get
                Return Me.idPodaniField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads IdPodani
                ' during PropertyChanged already sees the new value.
                Me.idPodaniField = value
                ' The event fires on every assignment, even when the new value equals the old one;
                ' handlers that must avoid redundant work have to compare values themselves.
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property TypPodani() As TypPodaniNpType
            Get
                Return Me.typPodaniField
            End Get
            Set
                Me.typPodaniField = value
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property DruhDavkyNp() As DruhDavkyNpType
            Get
                Return Me.druhDavkyNpField
            End Get
            Set
                Me.druhDavkyNpField = value
                Me.RaisePropertyChanged("DruhDavkyNp")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property StavPodani() As String
            Get
                Return Me.stavPodaniField
            End Get
            Set
                Me.stavPodaniField = value
                Me.RaisePropertyChanged("StavPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=8)>  _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set
                ' The DataType "date" makes this serialize as xs:date, so only the day survives: a
                ' value such as 14:30 on a given day is written as that day alone, and reads back
                ' at midnight.
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property DatumPrijeti() As Date
            Get
                Return Me.datumPrijetiField
            End Get
            Set
                ' No DataType is set here, so this serializes as a full xs:dateTime and, unlike
                ' DatumVystaveni, keeps the time of day.
                Me.datumPrijetiField = value
                Me.RaisePropertyChanged("DatumPrijeti")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set
                ' Setting this alone does not put OpravnePodani into the XML;
                ' OpravnePodaniSpecified must also be set to True.
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OpravnePodaniSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; the serializer consults it only
                ' to decide whether OpravnePodani is written.
                Return Me.opravnePodaniFieldSpecified
            End Get
            Set
                ' Raises its own change notification, separate from OpravnePodani, so a listener
                ' tracking presence must watch both names.
                Me.opravnePodaniFieldSpecified = value
                Me.RaisePropertyChanged("OpravnePodaniSpecified")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Partial Public Class IkreNpPripravPodaniOdpovedDataType
        Inherits MelvoVan.NpPripravPodani.IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' Same element name as in PodaniNpType, but written in the IkreNpPripravPodani namespace
        ''' declared on this class.
        ''' </summary>
        Private idPodaniField As String
        
        ''' <summary>
        ''' Outcome message as free text, written after IdPodani because of its Order of 1.
        ''' </summary>
        Private oznameniVysledkuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IdPodani() As String
            Get
                Return Me.idPodaniField
            End Get
            Set
                Me.idPodaniField = value
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property OznameniVysledku() As String
            Get
                Return Me.oznameniVysledkuField
            End Get
            Set
                Me.oznameniVysledkuField = value
                Me.RaisePropertyChanged("OznameniVysledku")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the text of whichever one of the three sub-code elements was chosen; the element
        ''' name itself lives in itemElementNameField.
        ''' </summary>
        Private itemField As String
        
        ''' <summary>
        ''' Selects which of ChybaSubKod, VarovaniSubKod or VysledekSubKod carries Item;
        ''' XmlChoiceIdentifier requires this value to match one of those element names.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType2
        
        ''' <summary>
        ''' Optional description that follows the chosen sub-code element because of its Order of 2.
        ''' </summary>
        Private popisField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                ' Returns only the sub-code text; the caller must read ItemElementName to learn
                ' whether it is an error, warning or result sub-code.
                Return Me.itemField
            End Get
            Set
                ' Changing Item leaves ItemElementName as it was, so assigning a sub-code of
                ' another kind needs both properties set, or it is written under the old element
                ' name.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType2
            Get
                ' On read, the serializer sets this from the element name actually found, so it
                ' always matches the element that produced Item.
                Return Me.itemElementNameField
            End Get
            Set
                ' Because of XmlIgnore this value never appears as its own element; it only steers
                ' the name under which Item is written.
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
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
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first, so a handler removed on another thread
            ' between the test and the call cannot leave a Nothing reference to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the notification is skipped without
            ' error.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Top-level result code of the application status, written before any detail entries.
        ''' </summary>
        Private vysledekKodField As AplikacniStatusKodType
        
        ''' <summary>
        ''' Each array item becomes its own VysledekDetail element directly under the status, with
        ''' no wrapper element around the list.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As AplikacniStatusKodType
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
        Public Property VysledekDetail() As VysledekDetailType()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged; editing or swapping
                ' entries inside the existing array sends no notification.
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared per class because AplikacniStatusType derives directly from Object and shares
        ''' no base with the response types.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same null-safe copy as in VysledekDetailType: read the delegate once, test it, then
            ' invoke the local copy.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniOdpovedType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Shared by every derived response type, so all of them carry the same service-version
        ''' value.
        ''' </summary>
        Private verzeSluzbyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                ' XmlAttribute puts this on the response element as an attribute named
                ' verzeSluzby, taken from the property name as written, not as a child element.
                Return Me.verzeSluzbyField
            End Get
            Set
                ' Derived classes reach this protected helper through inheritance, so their
                ' setters notify through this single event.
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property
        
        ''' <summary>
        ''' The XmlInclude entries on this class let the serializer recognise both derived response
        ''' types when a value is declared as this abstract base, writing the concrete type via
        ''' xsi:type.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniOdpovedType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Partial Public MustInherit Class IkreDpnOdpovedAbstractType
        Inherits MelvoVan.NpPripravPodani.IkrOdpovedAbstractType
        
        ''' <summary>
        ''' Header of the response, written first in the IkreDpnMessages namespace set on the class.
        ''' </summary>
        Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
        
        ''' <summary>
        ''' Application status that follows the header; it holds the result code and details
        ''' described by AplikacniStatusType.
        ''' </summary>
        Private aplikacniStatusField As AplikacniStatusType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
            Get
                Return Me.odpovedHlavickaField
            End Get
            Set
                ' Calls the RaisePropertyChanged inherited from IkrOdpovedAbstractType, so
                ' listeners attach to the base class's PropertyChanged event.
                Me.odpovedHlavickaField = value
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
                ' Its element is written in the IkrMessageTypes namespace instead of the class's
                ' own, because the Namespace on the XmlElement overrides the one the element would
                ' otherwise inherit.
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
        Inherits MelvoVan.NpPripravPodani.IkreHlavickaAbstractType
        
        ''' <summary>
        ''' Details of the original request, written first within the header.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType
        
        Private klientInfoField As KlientInfoType
        
        Private odpovedInfoField As OdpovedInfoType
        
        ''' <summary>
        ''' Free-text identifier written last in the header, after the request, client and response
        ''' info blocks.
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
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' No DataType is set, so this is written as a full xs:dateTime and keeps the time of the
        ''' request.
        ''' </summary>
        Private casField As Date
        
        Private duvodUcelField As String
        
        Private popisField As String
        
        ''' <summary>
        ''' Channel the request arrived through; shares KanalIdType with the requested output
        ''' channel that follows.
        ''' </summary>
        Private vstupniKanalIdField As KanalIdType
        
        ''' <summary>
        ''' Output channel asked for, kept apart from the input channel so the two may differ.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class KlientInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kind of client, written first; the fields after it identify the specific client.
        ''' </summary>
        Private typKlientaField As TypKlientaType
        
        ''' <summary>
        ''' Declared as xs:token, a string type whose lexical form has no leading, trailing or
        ''' repeated spaces.
        ''' </summary>
        Private klientIdField As String
        
        Private jmenoUzivateleField As String
        
        ''' <summary>
        ''' Nested block whose type is anonymous in the schema, so it is written inline under this
        ''' element with no type name of its own.
        ''' </summary>
        Private organizaceInfoField As KlientInfoTypeOrganizaceInfo
        
        ''' <summary>
        ''' Also declared as xs:token, like KlientId.
        ''' </summary>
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
                ' Assigning Nothing makes the serializer omit the KlientId element rather than
                ' write it empty.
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class KlientInfoTypeOrganizaceInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' First element of the organisation block, ahead of the ICO.
        ''' </summary>
        Private nazevOrganizaceField As String
        
        Private iCOField As String
        
        ''' <summary>
        ''' Kept as a String even though the XML type is nonNegativeInteger, so its size is not
        ''' bounded by any .NET integer range.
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
                ' Returns the raw digit text; callers that need a number must parse it themselves.
                Return Me.variabilniSymbolField
            End Get
            Set
                ' The setter accepts any string without checking it against the nonNegativeInteger
                ' type declared for the element.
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
        
        ''' <summary>
        ''' Declared here too, since this nested class derives straight from Object and cannot share
        ''' an event with its parent KlientInfoType.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy guard as in every other class here, so an unsubscribe between the
            ' test and the call is harmless.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
