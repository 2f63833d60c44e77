' Defines the XML-serializable data types for the OdeslaniTrzby operation of the EET contract, the
' wrapped request and response message contracts that carry them, and EETClient, a ClientBase
' proxy that sends them. A caller fills a TrzbaDataType and a TrzbaKontrolniKodyType holding one
' PkpElementType and one BkpElementType, then hands them with a TrzbaHlavickaType to
' EETClient.OdeslaniTrzby. That call packs them into an OdeslaniTrzbyRequest, sends it over the
' base class channel and unpacks the OdeslaniTrzbyResponse into a returned header, an Item and a
' Varovani array. Every data property setter raises PropertyChanged, so bound controls see each
' assignment. Optional Decimal attributes are written only while a paired Specified flag is True.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Xml.Serialization


Namespace EETService

    ''' <summary>
    ''' Serialized in the schema namespace given by XmlType: digest and encoding become attributes
    ''' and Text becomes the element's own text content, so a bkp element carries its value inline
    ''' rather than in child elements. DesignerCategory "code" stops the designer from opening the
    ''' class as a component, and the debugger steps over its members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class BkpElementType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private digestField As BkpDigestType
        
        Private encodingField As BkpEncodingType
        
        ''' <summary>
        ''' An array because XmlText is mapped onto String(): on writing, the items are emitted in
        ''' order as the element's text with nothing between them, so {"ab", "cd"} comes out as
        ''' abcd.
        ''' </summary>
        Private textField() As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property digest() As BkpDigestType
            Get
                Return Me.digestField
            End Get
            Set
                ' The field is assigned before the event fires, so a handler reading digest sees
                ' the new value; the event fires on every assignment, even an unchanged one,
                ' because no comparison is made.
                Me.digestField = value
                Me.RaisePropertyChanged("digest")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property encoding() As BkpEncodingType
            Get
                Return Me.encodingField
            End Get
            Set
                Me.encodingField = value
                Me.RaisePropertyChanged("encoding")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                ' Returns the stored array itself, so changing one of its items in place changes
                ' this object without raising PropertyChanged; only assigning a new array through
                ' the setter notifies.
                Return Me.textField
            End Get
            Set
                Me.textField = value
                Me.RaisePropertyChanged("Text")
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden PropertyChangedEvent field, which RaisePropertyChanged
        ''' reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter of this class; the name passed must match the property name
        ''' exactly, case included (for example "digest"), since listeners match on that string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate into a local first, so if another thread removes the last
            ' handler between the test and the call, the call still uses the copy instead of a
            ' Nothing reference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing and no event is raised.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout and change notification as BkpElementType, plus a cipher attribute, giving three
    ''' attributes and inline text on one pkp element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class PkpElementType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private digestField As PkpDigestType
        
        Private cipherField As PkpCipherType
        
        Private encodingField As PkpEncodingType
        
        Private textField() As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property digest() As PkpDigestType
            Get
                Return Me.digestField
            End Get
            Set
                Me.digestField = value
                Me.RaisePropertyChanged("digest")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property cipher() As PkpCipherType
            Get
                Return Me.cipherField
            End Get
            Set
                Me.cipherField = value
                Me.RaisePropertyChanged("cipher")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property encoding() As PkpEncodingType
            Get
                Return Me.encodingField
            End Get
            Set
                Me.encodingField = value
                Me.RaisePropertyChanged("encoding")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                ' As in BkpElementType, the getter hands out the live array, so in-place edits to
                ' it raise no notification.
                Return Me.textField
            End Get
            Set
                Me.textField = value
                Me.RaisePropertyChanged("Text")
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
    
    ''' <summary>
    ''' Groups one pkp and one bkp child element. Order fixes pkp before bkp in the XML, and once
    ''' any element member has an Order, every element member must have one, so a new element
    ''' property added here needs its own Order value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class TrzbaKontrolniKodyType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Nothing until assigned; the serializer leaves out a child element whose reference is
        ''' Nothing, so an unset pkp or bkp is absent rather than empty.
        ''' </summary>
        Private pkpField As PkpElementType
        
        Private bkpField As BkpElementType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property pkp() As PkpElementType
            Get
                Return Me.pkpField
            End Get
            Set
                ' Replacing the whole pkp object raises PropertyChanged here, but edits inside the
                ' PkpElementType raise only that object's own event, not this one.
                Me.pkpField = value
                Me.RaisePropertyChanged("pkp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property bkp() As BkpElementType
            Get
                Return Me.bkpField
            End Get
            Set
                Me.bkpField = value
                Me.RaisePropertyChanged("bkp")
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
    
    ''' <summary>
    ''' Every member becomes an attribute of a single element. The four strings are written only
    ''' when they are not Nothing. id_provoz, dat_trzby, celk_trzba and rezim have no flag and are
    ''' always written, so an unset one goes out as 0 or as the minimum Date. The other thirteen
    ''' members, all Decimal, are written only while their matching Specified flag is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3")>  _
    Public Class TrzbaDataType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dic_poplField As String
        
        Private dic_poverujicihoField As String
        
        ''' <summary>
        ''' Integer attribute with no flag and no range check, so whatever value is held, including
        ''' an unset 0, is written as is.
        ''' </summary>
        Private id_provozField As Integer
        
        Private id_poklField As String
        
        Private porad_cisField As String
        
        ''' <summary>
        ''' Written in the serializer's default date-time form; the Kind of the assigned Date
        ''' affects whether a time-zone offset appears in the attribute.
        ''' </summary>
        Private dat_trzbyField As Date
        
        ''' <summary>
        ''' Decimal keeps its scale when written, so 1234.5D is written as 1234.5 and 1234.50D as
        ''' 1234.50; any fixed number of decimals has to be present in the value before it is
        ''' assigned.
        ''' </summary>
        Private celk_trzbaField As Decimal
        
        Private zakl_nepodl_dphField As Decimal
        
        ''' <summary>
        ''' The amount and its flag are independent fields: assigning zakl_nepodl_dph leaves this
        ''' flag as it was, so zakl_nepodl_dph = 50D with the flag still False writes no attribute
        ''' at all.
        ''' </summary>
        Private zakl_nepodl_dphFieldSpecified As Boolean
        
        Private zakl_dan1Field As Decimal
        
        Private zakl_dan1FieldSpecified As Boolean
        
        Private dan1Field As Decimal
        
        Private dan1FieldSpecified As Boolean
        
        Private zakl_dan2Field As Decimal
        
        Private zakl_dan2FieldSpecified As Boolean
        
        Private dan2Field As Decimal
        
        Private dan2FieldSpecified As Boolean
        
        Private zakl_dan3Field As Decimal
        
        Private zakl_dan3FieldSpecified As Boolean
        
        Private dan3Field As Decimal
        
        Private dan3FieldSpecified As Boolean
        
        Private cest_sluzField As Decimal
        
        Private cest_sluzFieldSpecified As Boolean
        
        Private pouzit_zboz1Field As Decimal
        
        Private pouzit_zboz1FieldSpecified As Boolean
        
        Private pouzit_zboz2Field As Decimal
        
        Private pouzit_zboz2FieldSpecified As Boolean
        
        Private pouzit_zboz3Field As Decimal
        
        Private pouzit_zboz3FieldSpecified As Boolean
        
        Private urceno_cerp_zuctField As Decimal
        
        Private urceno_cerp_zuctFieldSpecified As Boolean
        
        Private cerp_zuctField As Decimal
        
        Private cerp_zuctFieldSpecified As Boolean
        
        Private rezimField As Integer
        
        ''' <summary>
        ''' String attributes are written only when not Nothing; an empty string is still written,
        ''' as an attribute with no text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dic_popl() As String
            Get
                Return Me.dic_poplField
            End Get
            Set
                Me.dic_poplField = value
                Me.RaisePropertyChanged("dic_popl")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dic_poverujiciho() As String
            Get
                Return Me.dic_poverujicihoField
            End Get
            Set
                Me.dic_poverujicihoField = value
                Me.RaisePropertyChanged("dic_poverujiciho")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property id_provoz() As Integer
            Get
                Return Me.id_provozField
            End Get
            Set
                Me.id_provozField = value
                Me.RaisePropertyChanged("id_provoz")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property id_pokl() As String
            Get
                Return Me.id_poklField
            End Get
            Set
                Me.id_poklField = value
                Me.RaisePropertyChanged("id_pokl")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property porad_cis() As String
            Get
                Return Me.porad_cisField
            End Get
            Set
                Me.porad_cisField = value
                Me.RaisePropertyChanged("porad_cis")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dat_trzby() As Date
            Get
                Return Me.dat_trzbyField
            End Get
            Set
                Me.dat_trzbyField = value
                Me.RaisePropertyChanged("dat_trzby")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property celk_trzba() As Decimal
            Get
                Return Me.celk_trzbaField
            End Get
            Set
                Me.celk_trzbaField = value
                Me.RaisePropertyChanged("celk_trzba")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property zakl_nepodl_dph() As Decimal
            Get
                Return Me.zakl_nepodl_dphField
            End Get
            Set
                Me.zakl_nepodl_dphField = value
                Me.RaisePropertyChanged("zakl_nepodl_dph")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with
        ''' zakl_nepodl_dph by the name plus "Specified", so renaming either side breaks the
        ''' pairing, and on reading it becomes True whenever the attribute is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property zakl_nepodl_dphSpecified() As Boolean
            Get
                Return Me.zakl_nepodl_dphFieldSpecified
            End Get
            Set
                Me.zakl_nepodl_dphFieldSpecified = value
                Me.RaisePropertyChanged("zakl_nepodl_dphSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same amount-plus-flag pattern as zakl_nepodl_dph; each of the numbered
        ''' groups 1 to 3 repeats it with its own fields.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property zakl_dan1() As Decimal
            Get
                Return Me.zakl_dan1Field
            End Get
            Set
                Me.zakl_dan1Field = value
                Me.RaisePropertyChanged("zakl_dan1")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this True while zakl_dan1 is still at its default writes zakl_dan1="0" rather
        ''' than leaving the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property zakl_dan1Specified() As Boolean
            Get
                Return Me.zakl_dan1FieldSpecified
            End Get
            Set
                Me.zakl_dan1FieldSpecified = value
                Me.RaisePropertyChanged("zakl_dan1Specified")
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in the code ties dan1 to zakl_dan1: each has its own flag, so either can be
        ''' written without the other, and keeping the two consistent is left to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dan1() As Decimal
            Get
                Return Me.dan1Field
            End Get
            Set
                Me.dan1Field = value
                Me.RaisePropertyChanged("dan1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dan1Specified() As Boolean
            Get
                Return Me.dan1FieldSpecified
            End Get
            Set
                Me.dan1FieldSpecified = value
                Me.RaisePropertyChanged("dan1Specified")
            End Set
        End Property
        
        ''' <summary>
        ''' Second group of the pattern; zakl_dan2 and dan2 each need their own flag set to appear.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property zakl_dan2() As Decimal
            Get
                Return Me.zakl_dan2Field
            End Get
            Set
                Me.zakl_dan2Field = value
                Me.RaisePropertyChanged("zakl_dan2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property zakl_dan2Specified() As Boolean
            Get
                Return Me.zakl_dan2FieldSpecified
            End Get
            Set
                Me.zakl_dan2FieldSpecified = value
                Me.RaisePropertyChanged("zakl_dan2Specified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dan2() As Decimal
            Get
                Return Me.dan2Field
            End Get
            Set
                Me.dan2Field = value
                Me.RaisePropertyChanged("dan2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dan2Specified() As Boolean
            Get
                Return Me.dan2FieldSpecified
            End Get
            Set
                Me.dan2FieldSpecified = value
                Me.RaisePropertyChanged("dan2Specified")
            End Set
        End Property
        
        ''' <summary>
        ''' Third group of the pattern, with the same independent flags as groups 1 and 2.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property zakl_dan3() As Decimal
            Get
                Return Me.zakl_dan3Field
            End Get
            Set
                Me.zakl_dan3Field = value
                Me.RaisePropertyChanged("zakl_dan3")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property zakl_dan3Specified() As Boolean
            Get
                Return Me.zakl_dan3FieldSpecified
            End Get
            Set
                Me.zakl_dan3FieldSpecified = value
                Me.RaisePropertyChanged("zakl_dan3Specified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property dan3() As Decimal
            Get
                Return Me.dan3Field
            End Get
            Set
                Me.dan3Field = value
                Me.RaisePropertyChanged("dan3")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dan3Specified() As Boolean
            Get
                Return Me.dan3FieldSpecified
            End Get
            Set
                Me.dan3FieldSpecified = value
                Me.RaisePropertyChanged("dan3Specified")
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while cest_sluzSpecified is True; assigning an amount does not set the
        ''' flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property cest_sluz() As Decimal
            Get
                Return Me.cest_sluzField
            End Get
            Set
                Me.cest_sluzField = value
                Me.RaisePropertyChanged("cest_sluz")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cest_sluzSpecified() As Boolean
            Get
                Return Me.cest_sluzFieldSpecified
            End Get
            Set
                Me.cest_sluzFieldSpecified = value
                Me.RaisePropertyChanged("cest_sluzSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' pouzit_zboz1 to pouzit_zboz3 each follow the amount-plus-flag pattern and are not
        ''' cross-checked against any other member.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property pouzit_zboz1() As Decimal
            Get
                Return Me.pouzit_zboz1Field
            End Get
            Set
                Me.pouzit_zboz1Field = value
                Me.RaisePropertyChanged("pouzit_zboz1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pouzit_zboz1Specified() As Boolean
            Get
                Return Me.pouzit_zboz1FieldSpecified
            End Get
            Set
                Me.pouzit_zboz1FieldSpecified = value
                Me.RaisePropertyChanged("pouzit_zboz1Specified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property pouzit_zboz2() As Decimal
            Get
                Return Me.pouzit_zboz2Field
            End Get
            Set
                Me.pouzit_zboz2Field = value
                Me.RaisePropertyChanged("pouzit_zboz2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pouzit_zboz2Specified() As Boolean
            Get
                Return Me.pouzit_zboz2FieldSpecified
            End Get
            Set
                Me.pouzit_zboz2FieldSpecified = value
                Me.RaisePropertyChanged("pouzit_zboz2Specified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property pouzit_zboz3() As Decimal
            Get
                Return Me.pouzit_zboz3Field
            End Get
            Set
                Me.pouzit_zboz3Field = value
                Me.RaisePropertyChanged("pouzit_zboz3")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pouzit_zboz3Specified() As Boolean
            Get
                Return Me.pouzit_zboz3FieldSpecified
            End Get
            Set
                Me.pouzit_zboz3FieldSpecified = value
                Me.RaisePropertyChanged("pouzit_zboz3Specified")
            End Set
        End Property
        
        ''' <summary>
        ''' urceno_cerp_zuct and cerp_zuct are optional in the same way, and nothing here relates
        ''' either one to celk_trzba.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property urceno_cerp_zuct() As Decimal
            Get
                Return Me.urceno_cerp_zuctField
            End Get
            Set
                Me.urceno_cerp_zuctField = value
                Me.RaisePropertyChanged("urceno_cerp_zuct")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property urceno_cerp_zuctSpecified() As Boolean
            Get
                Return Me.urceno_cerp_zuctFieldSpecified
            End Get
            Set
                Me.urceno_cerp_zuctFieldSpecified = value
                Me.RaisePropertyChanged("urceno_cerp_zuctSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property cerp_zuct() As Decimal
            Get
                Return Me.cerp_zuctField
            End Get
            Set
                Me.cerp_zuctField = value
                Me.RaisePropertyChanged("cerp_zuct")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cerp_zuctSpecified() As Boolean
            Get
                Return Me.cerp_zuctFieldSpecified
            End Get
            Set
                Me.cerp_zuctFieldSpecified = value
                Me.RaisePropertyChanged("cerp_zuctSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Integer with no flag and no range check, so an unset rezim is written as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property rezim() As Integer
            Get
                Return Me.rezimField
            End Get
            Set
                Me.rezimField = value
                Me.RaisePropertyChanged("rezim")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same copy-then-invoke pattern as in BkpElementType, so a handler removed on another
        ''' thread cannot cause a call through Nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for the outgoing body: with IsWrapped True, the three members are written
    ''' in Order 0, 1, 2 inside one Trzba wrapper element, so header, data and codes always go out
    ''' in that sequence.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="Trzba", WrapperNamespace:="http://fs.mfcr.cz/eet/schema/v3", IsWrapped:=true)>  _
    Public Class OdeslaniTrzbyRequest
        
        ''' <summary>
        ''' Public fields rather than properties, so assigning them raises no change notification.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3", Order:=0)>  _
        Public Hlavicka As TrzbaHlavickaType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3", Order:=1)>  _
        Public Data As TrzbaDataType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3", Order:=2)>  _
        Public KontrolniKody As TrzbaKontrolniKodyType
        
        ''' <summary>
        ''' Leaves all three members Nothing until they are assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the three references as given, so later changes to those objects are seen in the
        ''' request.
        ''' </summary>
        Public Sub New(ByVal Hlavicka As TrzbaHlavickaType, ByVal Data As TrzbaDataType, ByVal KontrolniKody As TrzbaKontrolniKodyType)
            MyBase.New
            Me.Hlavicka = Hlavicka
            Me.Data = Data
            Me.KontrolniKody = KontrolniKody
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message contract, unwrapped from an Odpoved element, with members read in Order 0 to
    ''' 2: a header, one choice element and any number of Varovani elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="Odpoved", WrapperNamespace:="http://fs.mfcr.cz/eet/schema/v3", IsWrapped:=true)>  _
    Public Class OdeslaniTrzbyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3", Order:=0)>  _
        Public Hlavicka As OdpovedHlavickaType
        
        ''' <summary>
        ''' A choice: a Chyba element is read as OdpovedChybaType and a Potvrzeni element as
        ''' OdpovedPotvrzeniType, so readers tell the two apart by testing the runtime type of Item.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute("Chyba", GetType(OdpovedChybaType)),  _
         System.Xml.Serialization.XmlElementAttribute("Potvrzeni", GetType(OdpovedPotvrzeniType))>  _
        Public Item As Object
        
        ''' <summary>
        ''' XmlElement with a name maps the array onto repeated Varovani elements directly under the
        ''' wrapper, with no enclosing array element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://fs.mfcr.cz/eet/schema/v3", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("Varovani")>  _
        Public Varovani() As OdpovedVarovaniType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the references as passed; Item is expected to hold one of the two types named on
        ''' the Item field.
        ''' </summary>
        Public Sub New(ByVal Hlavicka As OdpovedHlavickaType, ByVal Item As Object, ByVal Varovani() As OdpovedVarovaniType)
            MyBase.New
            Me.Hlavicka = Hlavicka
            Me.Item = Item
            Me.Varovani = Varovani
        End Sub
    End Class
    
    ''' <summary>
    ''' Proxy built on ClientBase(Of EET). The base class owns the channel and creates it on first
    ''' use, so the constructors only choose how the binding and address are found.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class EETClient
        Inherits System.ServiceModel.ClientBase(Of EET)
        Implements EET
        
        ''' <summary>
        ''' Reads the endpoint for the EET contract from application configuration; ClientBase
        ''' throws if the configuration has no such endpoint, or more than one, for that contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint with this name, which is how a choice is made between
        ''' several endpoints for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named endpoint's binding and behaviors but replaces its address with
        ''' remoteAddress, given here as a URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous overload, with the address already built as an EndpointAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry: binding and address come entirely from the caller's code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Marked Advanced so editors list it only in advanced completion views. It passes the
        ''' whole request to the channel, which serializes it with the message contract and blocks
        ''' until a reply or an error arrives.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OdeslaniTrzby(ByVal request As OdeslaniTrzbyRequest) As OdeslaniTrzbyResponse Implements EET.OdeslaniTrzby
            ' Nothing here catches anything, so communication errors, timeouts and faults from the
            ' channel reach the caller unchanged.
            Return MyBase.Channel.OdeslaniTrzby(request)
        End Function
        
        ''' <summary>
        ''' Unwrapped form of the call: it takes the three request parts separately, returns the
        ''' reply header and hands back Item and Varovani through ByRef parameters.
        ''' </summary>
        Public Function OdeslaniTrzby(ByVal Hlavicka As TrzbaHlavickaType, ByVal Data As TrzbaDataType, ByVal KontrolniKody As TrzbaKontrolniKodyType, ByRef Item As Object, ByRef Varovani() As OdpovedVarovaniType) As OdpovedHlavickaType
            Dim inValue As OdeslaniTrzbyRequest = New OdeslaniTrzbyRequest()
            inValue.Hlavicka = Hlavicka
            inValue.Data = Data
            inValue.KontrolniKody = KontrolniKody
            ' Casting Me to EET routes through the interface implementation above, so both
            ' overloads share one send path.
            Dim retVal As OdeslaniTrzbyResponse = CType(Me,EET).OdeslaniTrzby(inValue)
            ' Item and Varovani are assigned only after the call returns; if the send throws, the
            ' caller's variables keep their previous values.
            Item = retVal.Item
            Varovani = retVal.Varovani
            ' Only the header is returned directly; whether the reply was a Chyba or a Potvrzeni
            ' has to be read from the type of Item.
            Return retVal.Hlavicka
        End Function
        
        ''' <summary>
        ''' Hands back the channel's Task without awaiting it, so the reply or error arrives through
        ''' that task. There is no unwrapped async form, so async callers build the
        ''' OdeslaniTrzbyRequest themselves.
        ''' </summary>
        Public Function OdeslaniTrzbyAsync(ByVal request As OdeslaniTrzbyRequest) As System.Threading.Tasks.Task(Of OdeslaniTrzbyResponse) Implements EET.OdeslaniTrzbyAsync
            Return MyBase.Channel.OdeslaniTrzbyAsync(request)
        End Function
    End Class
End Namespace
