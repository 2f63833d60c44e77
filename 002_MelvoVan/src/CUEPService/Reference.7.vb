' Holds XmlSerializer data contracts for request messages. Two top-level request types each pair a
' Doklad body with a Zprava element from a second namespace, and one of them also carries an XML
' Signature. Body types share fields by inheritance, and XmlInclude on each base type lets the
' serializer read or write a derived body wherever the base type is declared. Every setter stores
' its value and then raises PropertyChanged with the property's name, so listeners see each
' assignment, even one that repeats the old value. Order values fix the element sequence, and
' Specified flags decide whether optional numbers are written at all.
Option Strict On
Option Explicit On


Namespace CUEPService
    
    ''' <summary>
    ''' Top-level request type. Because of their Order values, Doklad is written before Zprava.
    ''' Neither element is marked nullable, so a property left as Nothing is simply left out of the
    ''' XML rather than written as an empty or nil element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zruseni_vydeje_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As zruseni_vydeje_epo_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' Order 0 puts Doklad first. Once any serialized member of a class carries Order,
        ''' XmlSerializer requires it on all of them, so a property added here needs an Order value
        ''' too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zruseni_vydeje_epo_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        ''' <summary>
        ''' The Namespace setting places Zprava in a different namespace from the type's own
        ''' namespace. A document that puts Zprava in the type's namespace will not bind to this
        ''' property.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        ''' <summary>
        ''' Only listeners on this object are notified. Changes made inside the Doklad or Zprava
        ''' objects raise their own events, not this one; only replacing the whole object raises
        ''' this event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called after each field update with the property name as a literal string. If a property
        ''' is renamed and its literal is not, listeners get a name that matches no property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the event delegate into a local first means a listener removed on another
            ' thread between the check and the call cannot cause a null reference.
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and the method returns without doing
            ' anything.
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Extends the base body with three more elements. XmlSerializer writes the inherited Uzivatel
    ''' through DuvodZruseni elements first and then these three, which is why their Order values
    ''' start again at zero. The setters call the base class's Protected RaisePropertyChanged, so
    ''' their changes surface on the one PropertyChanged event declared in the base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zruseni_vydeje_epo_doklad_dotaz_type
        Inherits zruseni_dokladu_doklad_dotaz_type
        
        Private iD_DokladuField As String
        
        Private iD_Dokladu_EPOField As String
        
        Private stav_EPOField As stav_elektronickeho_poukazu
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_Dokladu_EPO() As String
            Get
                Return Me.iD_Dokladu_EPOField
            End Get
            Set
                Me.iD_Dokladu_EPOField = value
                Me.RaisePropertyChanged("ID_Dokladu_EPO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Stav_EPO() As stav_elektronickeho_poukazu
            Get
                Return Me.stav_EPOField
            End Get
            Set
                Me.stav_EPOField = value
                Me.RaisePropertyChanged("Stav_EPO")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base body type in the second namespace. The two XmlInclude entries register both subclasses,
    ''' so a value typed as this base may hold either one, and the serializer marks the instance
    ''' with xsi:type. A new subclass also needs its own XmlInclude here; without it, serializing
    ''' that subclass through a base-typed value fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zruseni_vydeje_epo_doklad_dotaz_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type1))>  _
    Public Class zruseni_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private uzivatelField As String
        
        Private pracovisteField As String
        
        Private autorizacniIDField As String
        
        ''' <summary>
        ''' Date is a value type, so an unset DatumZruseni still holds Date.MinValue. It is written
        ''' even then, because this property has no Specified switch.
        ''' </summary>
        Private datumZruseniField As Date
        
        Private duvodZruseniField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Uzivatel() As String
            Get
                Return Me.uzivatelField
            End Get
            Set
                Me.uzivatelField = value
                Me.RaisePropertyChanged("Uzivatel")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Pracoviste() As String
            Get
                Return Me.pracovisteField
            End Get
            Set
                Me.pracovisteField = value
                Me.RaisePropertyChanged("Pracoviste")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AutorizacniID() As String
            Get
                Return Me.autorizacniIDField
            End Get
            Set
                Me.autorizacniIDField = value
                Me.RaisePropertyChanged("AutorizacniID")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date makes the serializer write only the calendar part. A value carrying 15:30
        ''' goes out with no time, and reading it back gives midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property DatumZruseni() As Date
            Get
                Return Me.datumZruseniField
            End Get
            Set
                Me.datumZruseniField = value
                Me.RaisePropertyChanged("DatumZruseni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property DuvodZruseni() As String
            Get
                Return Me.duvodZruseniField
            End Get
            Set
                Me.duvodZruseniField = value
                Me.RaisePropertyChanged("DuvodZruseni")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Uses the same XML type name as its base but in the other namespace, so the two remain
    ''' separate schema types while the trailing 1 keeps the .NET class names apart. ID_Dokladu is
    ''' written after the five inherited elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="zruseni_dokladu_doklad_dotaz_type", [Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zruseni_dokladu_doklad_dotaz_type1
        Inherits zruseni_dokladu_doklad_dotaz_type
        
        Private iD_DokladuField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top-level request shaped like the first, with a Signature element written after Zprava. Its
    ''' Doklad is the body subclass that adds ID_Dokladu and AutorizacniID to the shared body
    ''' fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_vydeje_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As zmena_vydeje_epo_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zmena_vydeje_epo_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        ''' <summary>
        ''' Signature sits in the XML Signature namespace, so the element carries that standard's
        ''' qualified name. This class only holds the value; nothing here creates or checks a
        ''' signature.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=2)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Subclass of the body type that follows. Its two elements are written after all eight
    ''' inherited ones. Because that base lists this class in XmlInclude, an instance can stand
    ''' wherever the base type is expected. Its setters report through the base's
    ''' RaisePropertyChanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_vydeje_epo_doklad_dotaz_type
        Inherits zalozeni_vydeje_epo_doklad_dotaz_type
        
        Private iD_DokladuField As String
        
        Private autorizacniIDField As String
        
        ''' <summary>
        ''' Order restarts at zero because ordering is checked per class level. These two still
        ''' follow every inherited element in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AutorizacniID() As String
            Get
                Return Me.autorizacniIDField
            End Get
            Set
                Me.autorizacniIDField = value
                Me.RaisePropertyChanged("AutorizacniID")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Body with eight ordered elements. Reference-typed parts such as Vydavajici, Revize, Lecebna
    ''' and Pozn are skipped when Nothing. DatumVydeje has no such switch and is written from
    ''' whatever Date it holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zmena_vydeje_epo_doklad_dotaz_type)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zalozeni_vydeje_epo_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Like DatumZruseni, this defaults to Date.MinValue when never set. It is serialized as a
        ''' date without time because of the DataType on its property.
        ''' </summary>
        Private datumVydejeField As Date
        
        Private vydavajiciField As ulozeni_vydavajici_type
        
        ''' <summary>
        ''' Array field kept by reference. The setter stores whatever array it receives, so
        ''' replacing an item in place changes the data without raising PropertyChanged; only
        ''' assigning a new array does.
        ''' </summary>
        Private vZPLField() As ulozeni_vydany_zp_epo_type
        
        Private revizeField As ulozeni_vydeje_epo_doklad_revize_type
        
        Private poznField As String
        
        Private lecebnaField As ulozeni_vydeje_lecebna_epo_type
        
        Private iD_Dokladu_EPOField As String
        
        Private stavPoukazuField As stav_elektronickeho_poukazu
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumVydeje() As Date
            Get
                Return Me.datumVydejeField
            End Get
            Set
                Me.datumVydejeField = value
                Me.RaisePropertyChanged("DatumVydeje")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Vydavajici() As ulozeni_vydavajici_type
            Get
                Return Me.vydavajiciField
            End Get
            Set
                Me.vydavajiciField = value
                Me.RaisePropertyChanged("Vydavajici")
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element VZPL on an array makes each item a separate VZPL element directly
        ''' inside the body, with no wrapping element. An array of three items gives three sibling
        ''' VZPL elements, and Nothing or an empty array gives none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VZPL", Order:=2)>  _
        Public Property VZPL() As ulozeni_vydany_zp_epo_type()
            Get
                Return Me.vZPLField
            End Get
            Set
                Me.vZPLField = value
                Me.RaisePropertyChanged("VZPL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Revize() As ulozeni_vydeje_epo_doklad_revize_type
            Get
                Return Me.revizeField
            End Get
            Set
                Me.revizeField = value
                Me.RaisePropertyChanged("Revize")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Pozn() As String
            Get
                Return Me.poznField
            End Get
            Set
                Me.poznField = value
                Me.RaisePropertyChanged("Pozn")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Lecebna() As ulozeni_vydeje_lecebna_epo_type
            Get
                Return Me.lecebnaField
            End Get
            Set
                Me.lecebnaField = value
                Me.RaisePropertyChanged("Lecebna")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ID_Dokladu_EPO() As String
            Get
                Return Me.iD_Dokladu_EPOField
            End Get
            Set
                Me.iD_Dokladu_EPOField = value
                Me.RaisePropertyChanged("ID_Dokladu_EPO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property StavPoukazu() As stav_elektronickeho_poukazu
            Get
                Return Me.stavPoukazuField
            End Get
            Set
                Me.stavPoukazuField = value
                Me.RaisePropertyChanged("StavPoukazu")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Issuer details: four string elements in fixed order, each one left out of the output when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class ulozeni_vydavajici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private uzivatelField As String
        
        Private iCZField As String
        
        Private telefonField As String
        
        Private vydejnaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Uzivatel() As String
            Get
                Return Me.uzivatelField
            End Get
            Set
                Me.uzivatelField = value
                Me.RaisePropertyChanged("Uzivatel")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ICZ() As String
            Get
                Return Me.iCZField
            End Get
            Set
                Me.iCZField = value
                Me.RaisePropertyChanged("ICZ")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Vydejna() As String
            Get
                Return Me.vydejnaField
            End Get
            Set
                Me.vydejnaField = value
                Me.RaisePropertyChanged("Vydejna")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' One item line. Mnozstvi has no Specified flag, so it is always written and is 0 when unset.
    ''' CenaCelkem, HrazenoZP and ID_ZP_Zdroj each have a paired flag that XmlSerializer checks
    ''' before writing the value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class ulozeni_vydany_zp_epo_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private mnozstviField As Decimal
        
        Private kodField As String
        
        Private nazevField As String
        
        Private navodField As String
        
        Private cenaCelkemField As Decimal
        
        ''' <summary>
        ''' Flag paired with CenaCelkem. Assigning CenaCelkem does not set this flag, so a caller
        ''' who wants the price sent must set both.
        ''' </summary>
        Private cenaCelkemFieldSpecified As Boolean
        
        Private hrazenoZPField As Decimal
        
        Private hrazenoZPFieldSpecified As Boolean
        
        Private sarzeField As String
        
        Private serioveCisloField As String
        
        Private iD_ZP_ZdrojField As Long
        
        Private iD_ZP_ZdrojFieldSpecified As Boolean
        
        Private iD_ZP_EPOField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Navod() As String
            Get
                Return Me.navodField
            End Get
            Set
                Me.navodField = value
                Me.RaisePropertyChanged("Navod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CenaCelkem() As Decimal
            Get
                Return Me.cenaCelkemField
            End Get
            Set
                Me.cenaCelkemField = value
                Me.RaisePropertyChanged("CenaCelkem")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Under the XmlSerializer naming
        ''' convention it decides whether CenaCelkem is emitted, and it is set to True when a read
        ''' document contains that element. With CenaCelkem = 120.5 and this flag False, no
        ''' CenaCelkem element is produced.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CenaCelkemSpecified() As Boolean
            Get
                Return Me.cenaCelkemFieldSpecified
            End Get
            Set
                Me.cenaCelkemFieldSpecified = value
                Me.RaisePropertyChanged("CenaCelkemSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property HrazenoZP() As Decimal
            Get
                Return Me.hrazenoZPField
            End Get
            Set
                Me.hrazenoZPField = value
                Me.RaisePropertyChanged("HrazenoZP")
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule for HrazenoZP. A value of 0 with the flag True is written as an element, while
        ''' the flag False omits it, so an absent amount and a zero amount stay distinguishable.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HrazenoZPSpecified() As Boolean
            Get
                Return Me.hrazenoZPFieldSpecified
            End Get
            Set
                Me.hrazenoZPFieldSpecified = value
                Me.RaisePropertyChanged("HrazenoZPSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property SerioveCislo() As String
            Get
                Return Me.serioveCisloField
            End Get
            Set
                Me.serioveCisloField = value
                Me.RaisePropertyChanged("SerioveCislo")
            End Set
        End Property
        
        ''' <summary>
        ''' Long, so a document without this element leaves 0. Only ID_ZP_ZdrojSpecified tells that
        ''' apart from a real 0 on reading, and it also controls whether the value is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property ID_ZP_Zdroj() As Long
            Get
                Return Me.iD_ZP_ZdrojField
            End Get
            Set
                Me.iD_ZP_ZdrojField = value
                Me.RaisePropertyChanged("ID_ZP_Zdroj")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ID_ZP_ZdrojSpecified() As Boolean
            Get
                Return Me.iD_ZP_ZdrojFieldSpecified
            End Get
            Set
                Me.iD_ZP_ZdrojFieldSpecified = value
                Me.RaisePropertyChanged("ID_ZP_ZdrojSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property ID_ZP_EPO() As String
            Get
                Return Me.iD_ZP_EPOField
            End Get
            Set
                Me.iD_ZP_EPOField = value
                Me.RaisePropertyChanged("ID_ZP_EPO")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared once here. The Specified flags raise it too, so a caller setting a value and
        ''' its flag produces two notifications, for example CenaCelkem followed by
        ''' CenaCelkemSpecified.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as in the other classes: the handler is copied to a local and checked for
        ''' Nothing before it is invoked.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
