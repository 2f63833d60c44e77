' Types of the CUZO contract that its other files use and don't hold: copies of the same-XML-namespace
' (common) types of the CUEP proxy and of EOckovaniServiceReference, and of the shapes CUERLekovyZaznam
' gives (namespace set to common); then the types that no file holds, written from their use.
Namespace CUZOService

    ''' <summary>
    ''' zprava_odpoved_type extends zprava_type, so the serializer writes the three inherited
    ''' elements first and then Aplikace, ID_Podani and Prijato. The Order values 0 to 2 count
    ''' within this class only, not across the hierarchy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class zprava_odpoved_type
        Inherits zprava_type

        Private aplikaceField As String

        Private iD_PodaniField As String

        Private prijatoField As Date

        ''' <summary>
        ''' Once one member of a class carries Order, XmlSerializer requires Order on every
        ''' serialized member of that class. A property added without it makes building the
        ''' serializer for this type fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Aplikace() As String
            Get
                Return Me.aplikaceField
            End Get
            Set
                Me.aplikaceField = value
                ' Each setter raises PropertyChanged after storing the value, even when the new
                ' value equals the old one. Listeners are therefore notified on every assignment,
                ' including the ones the serializer makes while reading XML.
                Me.RaisePropertyChanged("Aplikace")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property ID_Podani() As String
            Get
                Return Me.iD_PodaniField
            End Get
            Set
                Me.iD_PodaniField = value
                Me.RaisePropertyChanged("ID_Podani")
            End Set
        End Property

        ''' <summary>
        ''' Prijato has no DataType, so it keeps both date and time. With no Specified flag it is
        ''' always written, and Date.MinValue is sent when it is unset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Prijato() As Date
            Get
                Return Me.prijatoField
            End Get
            Set
                Me.prijatoField = value
                Me.RaisePropertyChanged("Prijato")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base class of zprava_dotaz_type and zprava_odpoved_type. The two XmlInclude attributes let a
    ''' member declared as zprava_type hold either subclass; the serializer then marks the element
    ''' with xsi:type. Without them, serializing a subclass instance through a base-typed member
    ''' throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zprava_odpoved_type)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zprava_dotaz_type)), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class zprava_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private iD_ZpravyField As String

        Private verzeField As String

        ''' <summary>
        ''' Odeslano is a full date-time with no Specified flag, so every message carries it, with
        ''' Date.MinValue if the caller never set it.
        ''' </summary>
        Private odeslanoField As Date

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property ID_Zpravy() As String
            Get
                Return Me.iD_ZpravyField
            End Get
            Set
                Me.iD_ZpravyField = value
                Me.RaisePropertyChanged("ID_Zpravy")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Verze() As String
            Get
                Return Me.verzeField
            End Get
            Set
                Me.verzeField = value
                Me.RaisePropertyChanged("Verze")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Odeslano() As Date
            Get
                Return Me.odeslanoField
            End Get
            Set
                Me.odeslanoField = value
                Me.RaisePropertyChanged("Odeslano")
            End Set
        End Property

        ''' <summary>
        ''' One event serves this class and both subclasses, since the subclasses call the protected
        ''' RaisePropertyChanged below instead of declaring events of their own.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so no Nothing check is needed.
        ''' Derived setters reach this one event through this protected method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Adds one element, SW_Klienta, which the serializer writes after ID_Zpravy, Verze and
    ''' Odeslano inherited from zprava_type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class zprava_dotaz_type
        Inherits zprava_type

        Private sW_KlientaField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property SW_Klienta() As String
            Get
                Return Me.sW_KlientaField
            End Get
            Set
                Me.sW_KlientaField = value
                Me.RaisePropertyChanged("SW_Klienta")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zprava_zep_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The serialized order is Doklad, then Zprava, then Signature. Only Signature is placed in
        ''' the xmldsig namespace, through its own element attribute; the other two take the common
        ''' namespace set on the class.
        ''' </summary>
        Private dokladField As pristupujici_doklad_dotaz_type

        Private zpravaField As zprava_dotaz_type

        ''' <summary>
        ''' SignatureType below has no members, so a non-Nothing Signature serializes as an empty
        ''' element in the xmldsig namespace.
        ''' </summary>
        Private signatureField As SignatureType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As pristupujici_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property

        '''<remarks/>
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
            ' The event's hidden backing field is copied into a local before the check. A handler
            ' removed on another thread between the check and the call therefore can't leave a
            ' Nothing delegate to invoke. The result matches RaiseEvent as used in the other
            ' classes here.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' zprava_bez_dotaz_type has the same Doklad and Zprava pair as zprava_zep_dotaz_type but no
    ''' Signature member, so it never emits an xmldsig element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class zprava_bez_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private dokladField As pristupujici_doklad_dotaz_type

        Private zpravaField As zprava_dotaz_type

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As pristupujici_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class filtr_doklady_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' DatumOd and DatumDo carry calendar dates only, because of DataType date. They have no
        ''' Specified flag, so both are always sent, as Date.MinValue's date when unset.
        ''' </summary>
        Private datumOdField As Date

        ''' <summary>
        ''' CasOd and CasDo are Dates mapped to xsd time, so only the time of day is written: a
        ''' value at 08:15 on any day sends 08:15. Each appears only when its Specified flag is
        ''' True.
        ''' </summary>
        Private casOdField As Date

        Private casOdFieldSpecified As Boolean

        Private datumDoField As Date

        Private casDoField As Date

        Private casDoFieldSpecified As Boolean

        ''' <summary>
        ''' Limit and Stranka are plain Integers with no Specified flag, so they are always sent. A
        ''' filter built without setting them sends 0 for both.
        ''' </summary>
        Private limitField As Integer

        Private strankaField As Integer

        Private iD_PacientaField As String

        Private cP_PacientaField As String

        Private obsahField As String

        ''' <summary>
        ''' Vlastni is written only when VlastniSpecified is True, so an explicit False can be sent
        ''' apart from leaving the filter out.
        ''' </summary>
        Private vlastniField As Boolean

        Private vlastniFieldSpecified As Boolean

        Private duvodField As String

        ''' <summary>
        ''' Unlike Vlastni, PouzePocet has no Specified flag, so it is always written and goes out
        ''' as False unless set.
        ''' </summary>
        Private pouzePocetField As Boolean

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="time", Order:=1)>  _
        Public Property CasOd() As Date
            Get
                Return Me.casOdField
            End Get
            Set
                Me.casOdField = value
                Me.RaisePropertyChanged("CasOd")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CasOdSpecified() As Boolean
            Get
                Return Me.casOdFieldSpecified
            End Get
            Set
                Me.casOdFieldSpecified = value
                ' The Specified properties raise PropertyChanged like the rest but are kept out of
                ' the XML by XmlIgnore. Ignored members take no part in sequencing, so they need
                ' no Order.
                Me.RaisePropertyChanged("CasOdSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="time", Order:=3)>  _
        Public Property CasDo() As Date
            Get
                Return Me.casDoField
            End Get
            Set
                Me.casDoField = value
                Me.RaisePropertyChanged("CasDo")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CasDoSpecified() As Boolean
            Get
                Return Me.casDoFieldSpecified
            End Get
            Set
                Me.casDoFieldSpecified = value
                Me.RaisePropertyChanged("CasDoSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Limit() As Integer
            Get
                Return Me.limitField
            End Get
            Set
                Me.limitField = value
                Me.RaisePropertyChanged("Limit")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Stranka() As Integer
            Get
                Return Me.strankaField
            End Get
            Set
                Me.strankaField = value
                Me.RaisePropertyChanged("Stranka")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ID_Pacienta() As String
            Get
                Return Me.iD_PacientaField
            End Get
            Set
                Me.iD_PacientaField = value
                Me.RaisePropertyChanged("ID_Pacienta")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property CP_Pacienta() As String
            Get
                Return Me.cP_PacientaField
            End Get
            Set
                Me.cP_PacientaField = value
                Me.RaisePropertyChanged("CP_Pacienta")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Obsah() As String
            Get
                Return Me.obsahField
            End Get
            Set
                Me.obsahField = value
                Me.RaisePropertyChanged("Obsah")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Vlastni() As Boolean
            Get
                Return Me.vlastniField
            End Get
            Set
                Me.vlastniField = value
                Me.RaisePropertyChanged("Vlastni")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VlastniSpecified() As Boolean
            Get
                Return Me.vlastniFieldSpecified
            End Get
            Set
                Me.vlastniFieldSpecified = value
                Me.RaisePropertyChanged("VlastniSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Duvod() As String
            Get
                Return Me.duvodField
            End Get
            Set
                Me.duvodField = value
                Me.RaisePropertyChanged("Duvod")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property PouzePocet() As Boolean
            Get
                Return Me.pouzePocetField
            End Get
            Set
                Me.pouzePocetField = value
                Me.RaisePropertyChanged("PouzePocet")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' This class omits Inherits Object, which changes nothing because every class derives from
    ''' Object. Its setters also name their value parameter explicitly, which behaves the same as
    ''' the implicit form used above.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class pristupujici_doklad_dotaz_type
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The only serialized member. When it is Nothing, the Doklad element of the enclosing
        ''' message is written with no children.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set(ByVal value As identifikace_pristupujiciho_type)
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Uzivatel is written before Pracoviste, per Order. Either one is left out of the XML when it
    ''' is Nothing.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class identifikace_pristupujiciho_type
        Implements System.ComponentModel.INotifyPropertyChanged

        Private uzivatelField As String

        Private pracovisteField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Uzivatel() As String
            Get
                Return Me.uzivatelField
            End Get
            Set(ByVal value As String)
                Me.uzivatelField = value
                Me.RaisePropertyChanged("Uzivatel")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Pracoviste() As String
            Get
                Return Me.pracovisteField
            End Get
            Set(ByVal value As String)
                Me.pracovisteField = value
                Me.RaisePropertyChanged("Pracoviste")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ' Named only in signatures of operations no job calls; the code leaves Signature Nothing (HackBehavior signs on the wire).

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class seznam_dokladu_dotaz_type
    End Class

    ''' <summary>
    ''' SignatureType is public with an implicit parameterless constructor and no members, which is
    ''' enough for XmlSerializer to handle it. Any instance serializes as an empty element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Class SignatureType
    End Class

End Namespace
