' Declares the XML-serializable request and response data for the IkreDpnVratAdresuPojistence
' operation. The request type IkreDpnVratAdresuPojistenceType carries the inherited header plus
' PozadavekData, which holds a RodneCislo. The response data type
' IkrDpnVratAdresuPojistenceVystupDataType holds one InfoOPojistenciDpnType and a sequence of
' AdresaUplnaType entries, any of which may be an AdresaUplnaSPlatnostiType carrying optional
' AdresaOd and AdresaDo dates. Each setter raises PropertyChanged through a RaisePropertyChanged
' declared on its root class. Element order, namespaces and optional dates are governed by
' XmlSerializer attributes, not by executable logic.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnVratAdresuPojistence
    
    ''' <summary>
    ''' Concrete request: it inherits verzeSluzby and PozadavekHlavicka and adds PozadavekData,
    ''' which XmlSerializer writes after the inherited elements even though its Order is 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnVratAdresuPojistence:v1")>  _
    Public Class IkreDpnVratAdresuPojistenceType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnVratAdresuPojistenceVstupDataType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVratAdresuPojistenceVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Input payload of the request; it adds only RodneCislo to its abstract base.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnVratAdresuPojistence:v1")>  _
    Public Class IkrDpnVratAdresuPojistenceVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private rodneCisloField As String
        
        ''' <summary>
        ''' Written as a plain string element with no format check in this class; a Nothing value
        ''' omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Abstract root for request payloads. It holds no data, only the notification plumbing.
    ''' XmlInclude lets PozadavekData, typed as the derived class, also be met through this base
    ''' type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratAdresuPojistenceVstupDataType))>  _
    Public MustInherit Class IkrPozadavekDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived setters such as RodneCislo can raise the event declared here;
        ''' it does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Base address record. XmlInclude lets an element typed AdresaUplnaType, as in the response's
    ''' Adresa array, hold an AdresaUplnaSPlatnostiType, which is serialized with xsi:type and read
    ''' back as the derived class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AdresaUplnaSPlatnostiType))>  _
    Public Class AdresaUplnaType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private uliceField As String
        
        Private cisloPopisneField As String
        
        Private cisloOrientacniField As String
        
        Private cisloDomuField As String
        
        Private nazevCastiObceField As String
        
        Private nazevMestskeCastiField As String
        
        Private nazevObceField As String
        
        Private postovniSmerovaciCisloField As String
        
        Private kodStatuField As String
        
        Private nazevStatuField As String
        
        Private nazevTypuAdresyField As String
        
        ''' <summary>
        ''' Orders 0 through 10 fix the element sequence Ulice, CisloPopisne, CisloOrientacni,
        ''' CisloDomu, NazevCastiObce, NazevMestskeCasti, NazevObce, PostovniSmerovaciCislo,
        ''' KodStatu, NazevStatu, NazevTypuAdresy. Reordering these numbers changes the XML sent and
        ''' expected.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set
                Me.uliceField = value
                Me.RaisePropertyChanged("Ulice")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloPopisne() As String
            Get
                Return Me.cisloPopisneField
            End Get
            Set
                Me.cisloPopisneField = value
                Me.RaisePropertyChanged("CisloPopisne")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CisloDomu() As String
            Get
                Return Me.cisloDomuField
            End Get
            Set
                Me.cisloDomuField = value
                Me.RaisePropertyChanged("CisloDomu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property NazevCastiObce() As String
            Get
                Return Me.nazevCastiObceField
            End Get
            Set
                Me.nazevCastiObceField = value
                Me.RaisePropertyChanged("NazevCastiObce")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NazevMestskeCasti() As String
            Get
                Return Me.nazevMestskeCastiField
            End Get
            Set
                Me.nazevMestskeCastiField = value
                Me.RaisePropertyChanged("NazevMestskeCasti")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property NazevStatu() As String
            Get
                Return Me.nazevStatuField
            End Get
            Set
                Me.nazevStatuField = value
                Me.RaisePropertyChanged("NazevStatu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property NazevTypuAdresy() As String
            Get
                Return Me.nazevTypuAdresyField
            End Get
            Set
                Me.nazevTypuAdresyField = value
                Me.RaisePropertyChanged("NazevTypuAdresy")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by AdresaUplnaSPlatnostiType, whose setters reach the event declared here through
        ''' this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds two optional dates after the eleven inherited elements. Their Order values 0 and 1
    ''' count within this class, so the dates are written after NazevTypuAdresy.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AdresaUplnaSPlatnostiType
        Inherits AdresaUplnaType
        
        ''' <summary>
        ''' Date is a value type and cannot be Nothing, so presence is tracked by the paired
        ''' Specified flag; an unset value reads as Date.MinValue.
        ''' </summary>
        Private adresaOdField As Date
        
        Private adresaOdFieldSpecified As Boolean
        
        Private adresaDoField As Date
        
        Private adresaDoFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType "date" writes only the calendar date, so any time part is dropped. The element
        ''' is written only when AdresaOdSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property AdresaOd() As Date
            Get
                Return Me.adresaOdField
            End Get
            Set
                Me.adresaOdField = value
                Me.RaisePropertyChanged("AdresaOd")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer reads it to decide whether
        ''' to write AdresaOd and sets it True when reading a document that contains AdresaOd.
        ''' Setting AdresaOd alone, without this flag, sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdresaOdSpecified() As Boolean
            Get
                Return Me.adresaOdFieldSpecified
            End Get
            Set
                Me.adresaOdFieldSpecified = value
                Me.RaisePropertyChanged("AdresaOdSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as AdresaOd: it is written only when AdresaDoSpecified is True. For
        ''' example, AdresaDo = 2 March and AdresaDoSpecified = False gives no AdresaDo element at
        ''' all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property AdresaDo() As Date
            Get
                Return Me.adresaDoField
            End Get
            Set
                Me.adresaDoField = value
                Me.RaisePropertyChanged("AdresaDo")
            End Set
        End Property
        
        ''' <summary>
        ''' Read back as False when AdresaDo is absent from the input, so consumers should test this
        ''' flag before trusting AdresaDo.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdresaDoSpecified() As Boolean
            Get
                Return Me.adresaDoFieldSpecified
            End Get
            Set
                Me.adresaDoFieldSpecified = value
                Me.RaisePropertyChanged("AdresaDoSpecified")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Person record in the response. Its first element is a choice between
    ''' EvidencniCisloPojistence and RodneCislo, both stored in the single Item string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class InfoOPojistenciDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private itemField As String
        
        ''' <summary>
        ''' Holds which of the two element names Item was read from or will be written as.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType1
        
        Private jmenoField As String
        
        Private prijmeniField As String
        
        Private titulPredField As String
        
        Private titulZaField As String
        
        Private datumNarozeniField As Date
        
        ''' <summary>
        ''' XmlChoiceIdentifier makes the serializer take Item's element name from ItemElementName.
        ''' For example, ItemElementName set to the RodneCislo member writes Item's value inside a
        ''' RodneCislo element. The enum's member names must match the listed element names.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EvidencniCisloPojistence", GetType(String), Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the selector out of the XML. It is filled on deserialization from
        ''' whichever choice element was present, and must be set before serializing so that Item
        ''' gets the right tag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType1
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property TitulPred() As String
            Get
                Return Me.titulPredField
            End Get
            Set
                Me.titulPredField = value
                Me.RaisePropertyChanged("TitulPred")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property TitulZa() As String
            Get
                Return Me.titulZaField
            End Get
            Set
                Me.titulZaField = value
                Me.RaisePropertyChanged("TitulZa")
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the dates in AdresaUplnaSPlatnostiType, DatumNarozeni has no Specified flag, so
        ''' the element is always written, as Date.MinValue's date when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumNarozeni() As Date
            Get
                Return Me.datumNarozeniField
            End Get
            Set
                Me.datumNarozeniField = value
                Me.RaisePropertyChanged("DatumNarozeni")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Abstract root for response payloads, holding only notification plumbing. XmlInclude allows
    ''' the address response to be met through this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratAdresuPojistenceVystupDataType))>  _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Output payload: one Pojistenec followed by zero or more Adresa elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnVratAdresuPojistence:v1")>  _
    Public Class IkrDpnVratAdresuPojistenceVystupDataType
        Inherits IkrOdpovedDataAbstractType
        
        Private pojistenecField As InfoOPojistenciDpnType
        
        Private adresaField() As AdresaUplnaType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pojistenec() As InfoOPojistenciDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array writes each entry as a repeated Adresa element with no wrapping
        ''' element. A Nothing array writes none, and on reading, the entries are gathered back into
        ''' a new array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Adresa", Order:=1)>  _
        Public Property Adresa() As AdresaUplnaType()
            Get
                Return Me.adresaField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged; changing an entry inside
                ' the existing array notifies nothing at this level.
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
    End Class
    
End Namespace
