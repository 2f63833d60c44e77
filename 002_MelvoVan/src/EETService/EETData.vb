' Holds five XML-serializable classes in one schema namespace: a header, TrzbaHlavickaType, and
' four Odpoved types. Each class keeps its values in private fields, exposes them as XML
' attributes or element text, and raises PropertyChanged from its own helper on every set.
' Optional value-type attributes use the XmlSerializer pairing of X with XSpecified. On writing, X
' appears only when XSpecified is True. On reading, XSpecified becomes True only if the attribute
' was present, so X alone cannot tell a missing value from its default.
Imports System.Xml.Serialization

Namespace EETService
    ''' <summary>
    ''' uuid_zpravy is omitted when it is Nothing. dat_odesl and prvni_zaslani have no Specified
    ''' companion, so they are always written, even as DateTime.MinValue or False if never set.
    ''' overeni is written only when overeniSpecified is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class TrzbaHlavickaType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private uuid_zpravyField As String
        ''' <summary>
        ''' Written as an xsd:dateTime. The value's Kind decides whether a local offset, a Z or no
        ''' zone is added, so set it with the intended Kind.
        ''' </summary>
        Private dat_odeslField As System.DateTime
        Private prvni_zaslaniField As Boolean
        Private overeniField As Boolean
        Private overeniFieldSpecified As Boolean

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property uuid_zpravy() As String
            Get
                Return Me.uuid_zpravyField
            End Get
            Set(ByVal value As String)
                Me.uuid_zpravyField = value
                Me.RaisePropertyChanged("uuid_zpravy")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property dat_odesl() As System.DateTime
            Get
                Return Me.dat_odeslField
            End Get
            Set(ByVal value As System.DateTime)
                Me.dat_odeslField = value
                Me.RaisePropertyChanged("dat_odesl")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property prvni_zaslani() As Boolean
            Get
                Return Me.prvni_zaslaniField
            End Get
            Set(ByVal value As Boolean)
                Me.prvni_zaslaniField = value
                Me.RaisePropertyChanged("prvni_zaslani")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property overeni() As Boolean
            Get
                Return Me.overeniField
            End Get
            Set(ByVal value As Boolean)
                ' Setting overeni alone changes nothing in the output. For example, overeni True
                ' with overeniSpecified False writes no attribute at all.
                Me.overeniField = value
                Me.RaisePropertyChanged("overeni")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by its
        ''' name, so renaming either member of the pair breaks the link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property overeniSpecified() As Boolean
            Get
                Return Me.overeniFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.overeniFieldSpecified = value
                Me.RaisePropertyChanged("overeniSpecified")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each class in this file has its own copy of this helper because the classes share no
        ''' base. Raising the event with no handlers does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Warning entry. kod_varov has no Specified companion, so it is always written, as 0 if unset,
    ''' and the message is the element's text content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class OdpovedVarovaniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private kod_varovField As Integer
        Private textField As String()

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property kod_varov() As Integer
            Get
                Return Me.kod_varovField
            End Get
            Set(ByVal value As Integer)
                Me.kod_varovField = value
                Me.RaisePropertyChanged("kod_varov")
            End Set
        End Property

        ''' <summary>
        ''' XmlText on a String array maps the element's text content to array entries. For example,
        ''' text abc read back gives a one-entry array holding abc. A Nothing array writes no text.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set(ByVal value As String())
                Me.textField = value
                Me.RaisePropertyChanged("Text")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Error entry. kod is always present, as 0 when unset, and test follows the Specified pattern.
    ''' Reading an element without a test attribute leaves both test and testSpecified False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class OdpovedChybaType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private kodField As Integer
        Private testField As Boolean
        Private testFieldSpecified As Boolean
        Private textField As String()

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property kod() As Integer
            Get
                Return Me.kodField
            End Get
            Set(ByVal value As Integer)
                Me.kodField = value
                Me.RaisePropertyChanged("kod")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property test() As Boolean
            Get
                Return Me.testField
            End Get
            Set(ByVal value As Boolean)
                Me.testField = value
                Me.RaisePropertyChanged("test")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property testSpecified() As Boolean
            Get
                Return Me.testFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.testFieldSpecified = value
                Me.RaisePropertyChanged("testSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Same text mapping as OdpovedVarovaniType.Text. Join the entries to get the whole
        ''' message.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set(ByVal value As String())
                Me.textField = value
                Me.RaisePropertyChanged("Text")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' fik is a string attribute, so it stays Nothing when absent from the XML. test again needs
    ''' testSpecified to distinguish an absent attribute from False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class OdpovedPotvrzeniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private fikField As String
        Private testField As Boolean
        Private testFieldSpecified As Boolean

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property fik() As String
            Get
                Return Me.fikField
            End Get
            Set(ByVal value As String)
                Me.fikField = value
                Me.RaisePropertyChanged("fik")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property test() As Boolean
            Get
                Return Me.testField
            End Get
            Set(ByVal value As Boolean)
                Me.testField = value
                Me.RaisePropertyChanged("test")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property testSpecified() As Boolean
            Get
                Return Me.testFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.testFieldSpecified = value
                Me.RaisePropertyChanged("testSpecified")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Response header with two optional timestamps. Check dat_prijSpecified or dat_odmitSpecified
    ''' before using the matching date, because an absent attribute leaves that DateTime at
    ''' DateTime.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class OdpovedHlavickaType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private uuid_zpravyField As String
        ''' <summary>
        ''' Plain string attribute with no Specified flag. It is left out when Nothing and reads
        ''' back as Nothing when absent.
        ''' </summary>
        Private bkpField As String
        Private dat_prijField As System.DateTime
        Private dat_prijFieldSpecified As Boolean
        Private dat_odmitField As System.DateTime
        Private dat_odmitFieldSpecified As Boolean

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property uuid_zpravy() As String
            Get
                Return Me.uuid_zpravyField
            End Get
            Set(ByVal value As String)
                Me.uuid_zpravyField = value
                Me.RaisePropertyChanged("uuid_zpravy")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property bkp() As String
            Get
                Return Me.bkpField
            End Get
            Set(ByVal value As String)
                Me.bkpField = value
                Me.RaisePropertyChanged("bkp")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dat_prij() As System.DateTime
            Get
                Return Me.dat_prijField
            End Get
            Set(ByVal value As System.DateTime)
                Me.dat_prijField = value
                Me.RaisePropertyChanged("dat_prij")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dat_prijSpecified() As Boolean
            Get
                Return Me.dat_prijFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.dat_prijFieldSpecified = value
                Me.RaisePropertyChanged("dat_prijSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dat_odmit() As System.DateTime
            Get
                Return Me.dat_odmitField
            End Get
            Set(ByVal value As System.DateTime)
                Me.dat_odmitField = value
                Me.RaisePropertyChanged("dat_odmit")
            End Set
        End Property

        ''' <summary>
        ''' Example: reading a header that has dat_prij but no dat_odmit gives dat_prijSpecified
        ''' True, dat_odmitSpecified False, and dat_odmit equal to DateTime.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dat_odmitSpecified() As Boolean
            Get
                Return Me.dat_odmitFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.dat_odmitFieldSpecified = value
                Me.RaisePropertyChanged("dat_odmitSpecified")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Fires after the field has been assigned, so handlers see the new value, including
        ''' changes to the Specified flags.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
