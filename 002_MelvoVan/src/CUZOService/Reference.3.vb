' Classes that XmlSerializer maps to and from XML messages: each dotaz type is a request that
' wraps a doklad object, a Zprava header and a Signature, and zruseni_dokladu_odpoved_type is the
' reply that wraps a doklad, a Chyba list and a ZpravaOdpoved. Every property stores its value in
' a private backing field and then raises PropertyChanged with its own name, so bound views see
' each assignment. Two request doklad types reuse fields by inheritance:
' zmena_ockovani_doklad_dotaz_type extends zalozeni_ockovani_doklad_dotaz_type, and
' zruseni_dokladu_doklad_dotaz_type1 extends zruseni_dokladu_doklad_dotaz_type. Optional
' value-type members are paired with a XxxSpecified flag that decides whether the element is
' written.
Option Strict On
Option Explicit On


Namespace CUZOService
    
    ''' <summary>
    ''' Reply-side doklad carried in the Doklad property of zruseni_dokladu_odpoved_type; its
    ''' XmlType places it in the common namespace, and the Order values fix the element sequence as
    ''' ID_Dokladu then DatumZruseni.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_dokladu_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Nothing holds the text at first; while it is Nothing the serializer writes no ID_Dokladu
        ''' element.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' DatumZruseni has no Specified partner, so it is always written; if never set it goes out
        ''' as the Date default, year 1.
        ''' </summary>
        Private datumZruseniField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                ' Returns the stored string as is, with no trimming or validation.
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' Raised on every assignment, even when the new value equals the old one, so
                ' listeners cannot rely on the event to mean the value really changed.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumZruseni() As Date
            Get
                ' Because the element is typed as xs:date, only the calendar day is written; a
                ' value holding 14:30 loses that time and reads back at midnight.
                Return Me.datumZruseniField
            End Get
            Set
                Me.datumZruseniField = value
                ' The name passed must match the property name exactly, or bindings that filter on
                ' PropertyName will miss the change.
                Me.RaisePropertyChanged("DatumZruseni")
            End Set
        End Property
        
        ''' <summary>
        ''' The one notification channel for all properties of this object; with no handlers
        ''' attached, RaiseEvent simply does nothing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so property setters, and subclasses, can raise the event, which Visual Basic
        ''' otherwise allows only in the declaring class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Sender is always Me, so a handler shared by several objects can tell which one
            ' changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_dokladu_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Reply wrapper; the Order values fix its sequence as Doklad, then any Chyba entries, then
        ''' ZpravaOdpoved. A Doklad left Nothing produces no Doklad element.
        ''' </summary>
        Private dokladField As zruseni_dokladu_doklad_odpoved_type
        
        ''' <summary>
        ''' Each array item becomes its own Chyba element placed directly inside the reply, with no
        ''' wrapping list element; a Nothing or empty array writes no Chyba element at all.
        ''' </summary>
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zruseni_dokladu_doklad_odpoved_type
            Get
                ' Hands out the stored object itself, so edits made through it change this reply
                ' without raising PropertyChanged here.
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                ' Returns the stored array reference, so replacing an item in place raises no
                ' PropertyChanged; only assigning a new array through the setter notifies.
                Return Me.chybaField
            End Get
            Set
                ' The array is kept as given, not copied, so the caller and this object share it
                ' after the assignment.
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                ' Returns the stored reply header; Nothing means no ZpravaOdpoved element was read
                ' or will be written.
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                ' Notifies with the property name, not the field name, matching the other setters.
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type1)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Base doklad for the zruseni request, in the common namespace. Its XmlInclude of
        ''' zruseni_dokladu_doklad_dotaz_type1 lets the serializer accept that subclass wherever
        ''' this type is declared. Elements are written in Order: Uzivatel, Pracoviste,
        ''' AutorizacniID, DatumZruseni, DuvodZruseni.
        ''' </summary>
        Private uzivatelField As String
        
        ''' <summary>
        ''' Like the other string fields, Nothing here means the element is left out of the XML.
        ''' </summary>
        Private pracovisteField As String
        
        Private autorizacniIDField As String
        
        ''' <summary>
        ''' No Specified flag exists for this date, so the element is always present, defaulting to
        ''' year 1 when unset.
        ''' </summary>
        Private datumZruseniField As Date
        
        ''' <summary>
        ''' Free text; no length or content rule is enforced by this class.
        ''' </summary>
        Private duvodZruseniField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Uzivatel() As String
            Get
                ' Plain read of the backing field; the getter has no side effects.
                Return Me.uzivatelField
            End Get
            Set
                Me.uzivatelField = value
                ' Each setter follows the same two steps, store then notify, so a handler that
                ' reads the property always sees the new value.
                Me.RaisePropertyChanged("Uzivatel")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Pracoviste() As String
            Get
                ' Returns whatever was last assigned or deserialized.
                Return Me.pracovisteField
            End Get
            Set
                Me.pracovisteField = value
                Me.RaisePropertyChanged("Pracoviste")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AutorizacniID() As String
            Get
                ' Returned unchanged; this class neither checks the value's format nor uses it.
                Return Me.autorizacniIDField
            End Get
            Set
                Me.autorizacniIDField = value
                Me.RaisePropertyChanged("AutorizacniID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property DatumZruseni() As Date
            Get
                ' Reads back at midnight after a round trip, because only the day part is kept in
                ' the XML.
                Return Me.datumZruseniField
            End Get
            Set
                Me.datumZruseniField = value
                ' Raised even when the same date is assigned again.
                Me.RaisePropertyChanged("DatumZruseni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property DuvodZruseni() As String
            Get
                ' Returns the text as stored, including Nothing.
                Return Me.duvodZruseniField
            End Get
            Set
                Me.duvodZruseniField = value
                Me.RaisePropertyChanged("DuvodZruseni")
            End Set
        End Property
        
        ''' <summary>
        ''' Subclasses raise this same event through RaisePropertyChanged instead of declaring their
        ''' own.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new event-args object is built on each call, one per assignment.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="zruseni_dokladu_doklad_dotaz_type", [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class zruseni_dokladu_doklad_dotaz_type1
        Inherits zruseni_dokladu_doklad_dotaz_type
        
        ''' <summary>
        ''' Subclass used as the request's Doklad; it keeps the base XML type name but lives in the
        ''' cuzo namespace, and the "1" suffix only separates the two class names. The serializer
        ''' writes base-class members first, so ID_Dokladu follows the five inherited elements even
        ''' though its Order is 0.
        ''' </summary>
        Private iD_DokladuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                ' Returns the stored identifier, or Nothing if none was set.
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' Calls the inherited Protected method, so the notification arrives on the base
                ' class's PropertyChanged event.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class zruseni_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Request wrapper in the cuzo namespace. Doklad is declared as the subclass, so ID_Dokladu
        ''' is always part of the serialized doklad; Zprava is written in the common namespace and
        ''' Signature in the XML digital signature namespace, in that order after Doklad.
        ''' </summary>
        Private dokladField As zruseni_dokladu_doklad_dotaz_type1
        
        ''' <summary>
        ''' Shared header type also used by zmena_ockovani_dotaz_type.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' Holds the signature element as an object; this class neither computes nor checks it, and
        ''' while it is Nothing no Signature element is written.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zruseni_dokladu_doklad_dotaz_type1
            Get
                ' Returns the stored doklad; changes made to it raise that object's own event, not
                ' this one's.
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' Replacing the doklad notifies here, but handlers attached to the old doklad are
                ' not moved to the new one.
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                ' Returns the stored header object.
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                ' Raised after the new header is stored.
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=2)>  _
        Public Property Signature() As SignatureType
            Get
                ' Returns the signature object as it was set or deserialized.
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                ' Notifies like the other setters, with the property name.
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
        
        ''' <summary>
        ''' Event for this wrapper only; changes inside Doklad, Zprava or Signature raise their own
        ''' objects' events.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Sender is this wrapper instance.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class zmena_ockovani_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Request wrapper for zmena_ockovani with the same three-part shape as the zruseni
        ''' request: Doklad, then Zprava in the common namespace, then Signature in the XML digital
        ''' signature namespace.
        ''' </summary>
        Private dokladField As zmena_ockovani_doklad_dotaz_type
        
        ''' <summary>
        ''' Same header type as the zruseni request, so header-filling code can serve both.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' Left Nothing, the Signature element is omitted.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zmena_ockovani_doklad_dotaz_type
            Get
                ' Returns the stored doklad, which carries every zalozeni field plus the two zmena
                ' fields.
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' Raised only when the doklad reference is replaced, not when its fields change.
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                ' Returns the stored header.
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                ' Notifies with "Zprava".
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=2)>  _
        Public Property Signature() As SignatureType
            Get
                ' Returns the stored signature object.
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                ' Notifies with "Signature".
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
        
        ''' <summary>
        ''' Event for this wrapper's own three properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' One event-args object is created per assignment.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class zmena_ockovani_doklad_dotaz_type
        Inherits zalozeni_ockovani_doklad_dotaz_type
        
        ''' <summary>
        ''' Adds ID_Dokladu and AutorizacniID to the inherited zalozeni fields; since base members
        ''' are written first, these two come after all twenty inherited elements, in their own
        ''' Order 0 then 1.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' Nothing here means no AutorizacniID element in the zmena doklad.
        ''' </summary>
        Private autorizacniIDField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                ' Returns the stored identifier of the existing doklad.
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' Uses the base class's RaisePropertyChanged, so subscribers to the inherited
                ' event see this change.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AutorizacniID() As String
            Get
                ' Returns the value as set; no format rule is applied here.
                Return Me.autorizacniIDField
            End Get
            Set
                Me.autorizacniIDField = value
                ' Notifies through the inherited event like ID_Dokladu.
                Me.RaisePropertyChanged("AutorizacniID")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zmena_ockovani_doklad_dotaz_type)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class zalozeni_ockovani_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Base doklad for the ockovani requests; its XmlInclude of
        ''' zmena_ockovani_doklad_dotaz_type lets the serializer handle the subclass wherever this
        ''' type is declared. The Order values run 0 to 19 from Pacient to ID_Pripravy, and any
        ''' subclass's elements follow them.
        ''' </summary>
        Private pacientField As ulozeni_pacient_type
        
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' Value-type quantity; on its own it is never written, because the serializer checks
        ''' MnozstviSpecified first.
        ''' </summary>
        Private mnozstviField As Decimal
        
        ''' <summary>
        ''' When False the Mnozstvi element is omitted; the serializer sets it True on reading when
        ''' the element is present.
        ''' </summary>
        Private mnozstviFieldSpecified As Boolean
        
        Private mjField As String
        
        ''' <summary>
        ''' Each dose is a separate Davka element directly inside the doklad; Nothing or an empty
        ''' array writes none.
        ''' </summary>
        Private davkaField() As ockovani_davka_doklad_type
        
        Private uhradaField As uhrada_type
        
        ''' <summary>
        ''' Controls whether Uhrada is written, just as mnozstviFieldSpecified does for Mnozstvi.
        ''' </summary>
        Private uhradaFieldSpecified As Boolean
        
        Private ockujiciField As ulozeni_ockujici_type
        
        ''' <summary>
        ''' Application date with no Specified flag, so it is always written, as year 1 if never
        ''' set.
        ''' </summary>
        Private datumAplikaceField As Date
        
        Private exspiraceField As Date
        
        ''' <summary>
        ''' Expiry is optional: the date is written only while this flag is True.
        ''' </summary>
        Private exspiraceFieldSpecified As Boolean
        
        Private sarzeField As String
        
        Private cestaPodaniField As String
        
        ''' <summary>
        ''' The three enum fields below each have their own Specified flag, and each is written only
        ''' when that flag is True.
        ''' </summary>
        Private mistoPodaniField As zalozeni_ockovani_doklad_dotaz_typeMistoPodani
        
        Private mistoPodaniFieldSpecified As Boolean
        
        Private stranaPodaniField As zalozeni_ockovani_doklad_dotaz_typeStranaPodani
        
        Private stranaPodaniFieldSpecified As Boolean
        
        Private kvadrantPodaniField As zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani
        
        Private kvadrantPodaniFieldSpecified As Boolean
        
        Private cleneniOckovaniField As cleneni_ockovani_type
        
        Private cleneniOckovaniFieldSpecified As Boolean
        
        ''' <summary>
        ''' Puvod has no Specified flag, so it is always written, using the field's default enum
        ''' value when never assigned.
        ''' </summary>
        Private puvodField As zalozeni_ockovani_doklad_dotaz_typePuvod
        
        Private ockovaciSchemaField As String
        
        Private poznField As String
        
        ''' <summary>
        ''' Last element of the base sequence, at Order 19.
        ''' </summary>
        Private iD_PripravyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As ulozeni_pacient_type
            Get
                ' Returns the stored patient object; Nothing means no Pacient element.
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                ' Raised after storing, so handlers read the new code.
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                ' Assigning a quantity does not set MnozstviSpecified; a caller who sets 2.5 but
                ' leaves the flag False sends no Mnozstvi element.
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MnozstviSpecified() As Boolean
            Get
                ' Not an XML element itself because of XmlIgnore; it only gates whether Mnozstvi
                ' is written.
                Return Me.mnozstviFieldSpecified
            End Get
            Set
                ' After deserialization this reads True only if a Mnozstvi element was present,
                ' which tells a real zero apart from an absent value.
                Me.mnozstviFieldSpecified = value
                Me.RaisePropertyChanged("MnozstviSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property MJ() As String
            Get
                Return Me.mjField
            End Get
            Set
                Me.mjField = value
                Me.RaisePropertyChanged("MJ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=5)>  _
        Public Property Davka() As ockovani_davka_doklad_type()
            Get
                ' Returns the stored array, so in-place item edits raise no notification.
                Return Me.davkaField
            End Get
            Set
                ' Stores the array reference without copying it.
                Me.davkaField = value
                Me.RaisePropertyChanged("Davka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Uhrada() As uhrada_type
            Get
                Return Me.uhradaField
            End Get
            Set
                ' Like Mnozstvi, assigning Uhrada alone does not make it appear in the XML.
                Me.uhradaField = value
                Me.RaisePropertyChanged("Uhrada")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UhradaSpecified() As Boolean
            Get
                Return Me.uhradaFieldSpecified
            End Get
            Set
                ' Must be True for Uhrada to be written.
                Me.uhradaFieldSpecified = value
                Me.RaisePropertyChanged("UhradaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Ockujici() As ulozeni_ockujici_type
            Get
                Return Me.ockujiciField
            End Get
            Set
                ' Stores the reference as given; Nothing leaves out the Ockujici element.
                Me.ockujiciField = value
                Me.RaisePropertyChanged("Ockujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=8)>  _
        Public Property DatumAplikace() As Date
            Get
                Return Me.datumAplikaceField
            End Get
            Set
                ' Only the day part survives serialization because the element is typed as
                ' xs:date.
                Me.datumAplikaceField = value
                Me.RaisePropertyChanged("DatumAplikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=9)>  _
        Public Property Exspirace() As Date
            Get
                Return Me.exspiraceField
            End Get
            Set
                ' Has no effect on the XML unless ExspiraceSpecified is also True.
                Me.exspiraceField = value
                Me.RaisePropertyChanged("Exspirace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExspiraceSpecified() As Boolean
            Get
                Return Me.exspiraceFieldSpecified
            End Get
            Set
                ' Set True together with Exspirace when an expiry should be sent.
                Me.exspiraceFieldSpecified = value
                Me.RaisePropertyChanged("ExspiraceSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                ' Free text; no batch format is checked here.
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property MistoPodani() As zalozeni_ockovani_doklad_dotaz_typeMistoPodani
            Get
                Return Me.mistoPodaniField
            End Get
            Set
                ' Sending MistoPodani also requires setting MistoPodaniSpecified.
                Me.mistoPodaniField = value
                Me.RaisePropertyChanged("MistoPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MistoPodaniSpecified() As Boolean
            Get
                Return Me.mistoPodaniFieldSpecified
            End Get
            Set
                Me.mistoPodaniFieldSpecified = value
                Me.RaisePropertyChanged("MistoPodaniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property StranaPodani() As zalozeni_ockovani_doklad_dotaz_typeStranaPodani
            Get
                Return Me.stranaPodaniField
            End Get
            Set
                ' Written only together with StranaPodaniSpecified True.
                Me.stranaPodaniField = value
                Me.RaisePropertyChanged("StranaPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StranaPodaniSpecified() As Boolean
            Get
                Return Me.stranaPodaniFieldSpecified
            End Get
            Set
                Me.stranaPodaniFieldSpecified = value
                Me.RaisePropertyChanged("StranaPodaniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property KvadrantPodani() As zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani
            Get
                Return Me.kvadrantPodaniField
            End Get
            Set
                ' Omitted from the XML unless KvadrantPodaniSpecified is True.
                Me.kvadrantPodaniField = value
                Me.RaisePropertyChanged("KvadrantPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KvadrantPodaniSpecified() As Boolean
            Get
                Return Me.kvadrantPodaniFieldSpecified
            End Get
            Set
                Me.kvadrantPodaniFieldSpecified = value
                Me.RaisePropertyChanged("KvadrantPodaniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property CleneniOckovani() As cleneni_ockovani_type
            Get
                Return Me.cleneniOckovaniField
            End Get
            Set
                ' Omitted unless CleneniOckovaniSpecified is True.
                Me.cleneniOckovaniField = value
                Me.RaisePropertyChanged("CleneniOckovani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CleneniOckovaniSpecified() As Boolean
            Get
                Return Me.cleneniOckovaniFieldSpecified
            End Get
            Set
                Me.cleneniOckovaniFieldSpecified = value
                Me.RaisePropertyChanged("CleneniOckovaniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property Puvod() As zalozeni_ockovani_doklad_dotaz_typePuvod
            Get
                Return Me.puvodField
            End Get
            Set
                ' Always serialized, whatever value it holds.
                Me.puvodField = value
                Me.RaisePropertyChanged("Puvod")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property OckovaciSchema() As String
            Get
                Return Me.ockovaciSchemaField
            End Get
            Set
                Me.ockovaciSchemaField = value
                Me.RaisePropertyChanged("OckovaciSchema")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property Pozn() As String
            Get
                Return Me.poznField
            End Get
            Set
                Me.poznField = value
                ' Free-form text, written only when it is not Nothing.
                Me.RaisePropertyChanged("Pozn")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property ID_Pripravy() As String
            Get
                Return Me.iD_PripravyField
            End Get
            Set
                Me.iD_PripravyField = value
                ' Final property; subclass elements follow this one in the XML.
                Me.RaisePropertyChanged("ID_Pripravy")
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by this class and zmena_ockovani_doklad_dotaz_type, whose setters raise it
        ''' through the Protected helper.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Sender is the instance itself, which may be the zmena subclass.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
