' Defines XML-serializable data classes for a single schema namespace, which XmlSerializer uses to
' write and read service messages. nacteni_vydany_lp_erp_type nests ceny_lp_type, uhrada_lp_type
' and iplp_type, and iplp_type in turn holds an array of slozka_iplp_type. zprava_zep_dotaz_type
' combines a Doklad, a Zprava and a Signature. Each public property wraps a private backing field,
' and its setter stores the value before raising PropertyChanged with the property's own name.
' Element order in the XML follows each XmlElement Order value. Optional value-type elements
' depend on paired Specified flags, and setting the value never updates those flags.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace CUERService

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class nacteni_vydany_lp_erp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing field for Mnozstvi. It is a Decimal with no Specified partner, so the element is
        ''' written on every serialization, and it is written as 0 when the property was never set.
        ''' </summary>
        Private mnozstviField As Decimal

        Private navodField As String

        Private exspiraceField As Date

        ''' <summary>
        ''' Decides whether Exspirace appears in the output. On read, XmlSerializer leaves it False
        ''' when the element is absent, so exspiraceField then keeps the default Date value, which
        ''' does not come from the XML.
        ''' </summary>
        Private exspiraceFieldSpecified As Boolean

        ''' <summary>
        ''' Reference fields such as this one are Nothing until assigned, and a Nothing value causes
        ''' its element to be left out.
        ''' </summary>
        Private cenaField As ceny_lp_type

        Private uhradaField As uhrada_lp_type

        Private sarzeField As String

        Private eANField As String

        Private serioveCisloField As String

        ''' <summary>
        ''' Defaults to 0, which is only written when poradoveCisloVydejeFieldSpecified is True.
        ''' </summary>
        Private poradoveCisloVydejeField As Integer

        Private poradoveCisloVydejeFieldSpecified As Boolean

        ''' <summary>
        ''' hVLPRegField and hVLPNeregField share a type but map to separate elements at orders 9
        ''' and 10. Setting one never clears the other, so both are written when both are
        ''' non-Nothing.
        ''' </summary>
        Private hVLPRegField As hvlp_type

        Private hVLPNeregField As hvlp_type

        Private iPLPField As iplp_type

        ''' <summary>
        ''' The value is held as text even though it is serialized with the integer data type; see
        ''' ID_LP_Zdroj.
        ''' </summary>
        Private iD_LP_ZdrojField As String

        Private iD_LPField As String

        Private iD_LP_ERPField As String

        ''' <summary>
        ''' Order values in this class run from 0 to 14 without gaps, and the serializer writes and
        ''' expects elements in that sequence. Once any member carries Order, every serialized
        ''' member must carry one, so a new property needs a distinct Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' Mnozstvi sees the new value. The event fires even when the new value equals the
                ' old one.
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Navod() As String
            Get
                Return Me.navodField
            End Get
            Set
                Me.navodField = value
                Me.RaisePropertyChanged("Navod")
            End Set
        End Property

        ''' <summary>
        ''' The date data type makes the serializer write only the calendar part of the value. A
        ''' value holding a time of 14:30 is therefore written with just its year, month and day,
        ''' and the time is lost on a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property Exspirace() As Date
            Get
                Return Me.exspiraceField
            End Get
            Set
                ' Assigning Exspirace does not touch ExspiraceSpecified. Unless the caller also
                ' sets that flag to True, the date is silently omitted from the output.
                Me.exspiraceField = value
                Me.RaisePropertyChanged("Exspirace")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still finds it through the
        ''' member name plus the Specified suffix, and uses it to include or skip Exspirace.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExspiraceSpecified() As Boolean
            Get
                Return Me.exspiraceFieldSpecified
            End Get
            Set
                Me.exspiraceFieldSpecified = value
                Me.RaisePropertyChanged("ExspiraceSpecified")
            End Set
        End Property

        ''' <summary>
        ''' The given instance is stored by reference, not copied. Later edits made to it through
        ''' another reference show up here without raising PropertyChanged on this object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Cena() As ceny_lp_type
            Get
                Return Me.cenaField
            End Get
            Set
                Me.cenaField = value
                Me.RaisePropertyChanged("Cena")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Uhrada() As uhrada_lp_type
            Get
                Return Me.uhradaField
            End Get
            Set
                Me.uhradaField = value
                Me.RaisePropertyChanged("Uhrada")
            End Set
        End Property

        ''' <summary>
        ''' String properties left as Nothing produce no element, whereas an empty string produces
        ''' an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property EAN() As String
            Get
                Return Me.eANField
            End Get
            Set
                Me.eANField = value
                Me.RaisePropertyChanged("EAN")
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

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property PoradoveCisloVydeje() As Integer
            Get
                Return Me.poradoveCisloVydejeField
            End Get
            Set
                ' Setting PoradoveCisloVydeje to 5 without also setting
                ' PoradoveCisloVydejeSpecified to True writes no element for it.
                Me.poradoveCisloVydejeField = value
                Me.RaisePropertyChanged("PoradoveCisloVydeje")
            End Set
        End Property

        ''' <summary>
        ''' Paired with PoradoveCisloVydeje in the same way ExspiraceSpecified is paired with
        ''' Exspirace. After a read it tells whether the element was present in the message.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PoradoveCisloVydejeSpecified() As Boolean
            Get
                Return Me.poradoveCisloVydejeFieldSpecified
            End Get
            Set
                Me.poradoveCisloVydejeFieldSpecified = value
                Me.RaisePropertyChanged("PoradoveCisloVydejeSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Both properties use the element name equal to the property name, so HVLPReg and
        ''' HVLPNereg stay distinct in the XML even though they share a type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property HVLPReg() As hvlp_type
            Get
                Return Me.hVLPRegField
            End Get
            Set
                Me.hVLPRegField = value
                Me.RaisePropertyChanged("HVLPReg")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property HVLPNereg() As hvlp_type
            Get
                Return Me.hVLPNeregField
            End Get
            Set
                Me.hVLPNeregField = value
                Me.RaisePropertyChanged("HVLPNereg")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property IPLP() As iplp_type
            Get
                Return Me.iPLPField
            End Get
            Set
                Me.iPLPField = value
                Me.RaisePropertyChanged("IPLP")
            End Set
        End Property

        ''' <summary>
        ''' The integer data type on a String property keeps the number as text. Callers supply and
        ''' read digits as a string, so no Integer or Long range limits the value inside this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=12)>  _
        Public Property ID_LP_Zdroj() As String
            Get
                Return Me.iD_LP_ZdrojField
            End Get
            Set
                Me.iD_LP_ZdrojField = value
                Me.RaisePropertyChanged("ID_LP_Zdroj")
            End Set
        End Property

        ''' <summary>
        ''' ID_LP and ID_LP_ERP are plain strings at orders 13 and 14 and close the element sequence
        ''' of this type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property ID_LP() As String
            Get
                Return Me.iD_LPField
            End Get
            Set
                Me.iD_LPField = value
                Me.RaisePropertyChanged("ID_LP")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property ID_LP_ERP() As String
            Get
                Return Me.iD_LP_ERPField
            End Get
            Set
                Me.iD_LP_ERPField = value
                Me.RaisePropertyChanged("ID_LP_ERP")
            End Set
        End Property

        ''' <summary>
        ''' Every setter in this class raises this event. Subscribers remain referenced by the
        ''' object for as long as they stay attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters also work on objects
        ''' that nobody observes. It is Protected so that derived classes can signal changes of
        ''' their own.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class ceny_lp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private cenaPuvodceField As Decimal

        ''' <summary>
        ''' Each price in ceny_lp_type has its own flag. For example, setting CenaCelkem to 100 with
        ''' CenaCelkemSpecified set to True, while CenaPuvodceSpecified stays False, writes only the
        ''' CenaCelkem element.
        ''' </summary>
        Private cenaPuvodceFieldSpecified As Boolean

        Private cenaCelkemField As Decimal

        Private cenaCelkemFieldSpecified As Boolean

        ''' <summary>
        ''' CenaPuvodce is written first at order 0, ahead of CenaCelkem, whenever both flags are
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CenaPuvodce() As Decimal
            Get
                Return Me.cenaPuvodceField
            End Get
            Set
                Me.cenaPuvodceField = value
                Me.RaisePropertyChanged("CenaPuvodce")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CenaPuvodceSpecified() As Boolean
            Get
                Return Me.cenaPuvodceFieldSpecified
            End Get
            Set
                ' This flag toggles output only. Setting it to False keeps cenaPuvodceField
                ' unchanged, so turning it back on writes the earlier value again.
                Me.cenaPuvodceFieldSpecified = value
                Me.RaisePropertyChanged("CenaPuvodceSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CenaCelkem() As Decimal
            Get
                Return Me.cenaCelkemField
            End Get
            Set
                ' As elsewhere, assigning CenaCelkem does not set CenaCelkemSpecified.
                Me.cenaCelkemField = value
                Me.RaisePropertyChanged("CenaCelkem")
            End Set
        End Property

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

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class uhrada_lp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The two Decimals in uhrada_lp_type have no Specified partners. Both are written on every
        ''' serialization, as 0 when unset, so an unset amount cannot be told apart from a real
        ''' zero.
        ''' </summary>
        Private hrazenoZPField As Decimal

        Private zapocitatelnyDoplatekField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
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
        ''' ZapocitatelnyDoplatek follows HrazenoZP at order 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ZapocitatelnyDoplatek() As Decimal
            Get
                Return Me.zapocitatelnyDoplatekField
            End Get
            Set
                Me.zapocitatelnyDoplatekField = value
                Me.RaisePropertyChanged("ZapocitatelnyDoplatek")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class iplp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Every member of iplp_type is a reference type, so each one is omitted from the XML while
        ''' it is Nothing.
        ''' </summary>
        Private kodVZPField As String

        Private postupPripravyField As String

        Private nazevField As String

        Private cestaPodaniField As String

        ''' <summary>
        ''' An array of components, with no Specified flag; its presence is governed by Nothing or
        ''' by its length.
        ''' </summary>
        Private slozkaField() As slozka_iplp_type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property KodVZP() As String
            Get
                Return Me.kodVZPField
            End Get
            Set
                Me.kodVZPField = value
                Me.RaisePropertyChanged("KodVZP")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PostupPripravy() As String
            Get
                Return Me.postupPripravyField
            End Get
            Set
                Me.postupPripravyField = value
                Me.RaisePropertyChanged("PostupPripravy")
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
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property

        ''' <summary>
        ''' XmlElement with the name Slozka on an array writes each item as its own Slozka element
        ''' directly inside the parent, with no wrapper element. A Nothing or empty array writes
        ''' none. On read, the serializer builds a new array from all the Slozka elements it finds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Slozka", Order:=4)>  _
        Public Property Slozka() As slozka_iplp_type()
            Get
                Return Me.slozkaField
            End Get
            Set
                ' Replacing the whole array raises the event, but changing an item inside the
                ' existing array raises nothing on iplp_type.
                Me.slozkaField = value
                Me.RaisePropertyChanged("Slozka")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class slozka_iplp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Mnozstvi is always written for each component, as 0 when unset, unlike the optional
        ''' HrazenoZP and MnozstviKonopiZP.
        ''' </summary>
        Private mnozstviField As Decimal

        Private jednotkaField As jednotka

        Private nazevField As String

        Private hrazenoZPField As Decimal

        ''' <summary>
        ''' Decides whether HrazenoZP is emitted for this component. The value is independent of
        ''' uhrada_lp_type.HrazenoZP on the parent.
        ''' </summary>
        Private hrazenoZPFieldSpecified As Boolean

        Private surovinaField As String

        ''' <summary>
        ''' HVLPReg here is a String, while nacteni_vydany_lp_erp_type uses hvlp_type for a member
        ''' of the same name. Each class serializes its own shape under that element name.
        ''' </summary>
        Private hVLPRegField As String

        Private sarzeField As String

        Private eANField As String

        Private serioveCisloField As String

        Private mnozstviKonopiZPField As Decimal

        ''' <summary>
        ''' Flag for MnozstviKonopiZP, the last element at order 9. It must be set to True for the
        ''' value to be written.
        ''' </summary>
        Private mnozstviKonopiZPFieldSpecified As Boolean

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

        ''' <summary>
        ''' Jednotka has no Specified partner here, so the element is written for every component.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Jednotka() As jednotka
            Get
                Return Me.jednotkaField
            End Get
            Set
                Me.jednotkaField = value
                Me.RaisePropertyChanged("Jednotka")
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
        Public Property HrazenoZP() As Decimal
            Get
                Return Me.hrazenoZPField
            End Get
            Set
                Me.hrazenoZPField = value
                Me.RaisePropertyChanged("HrazenoZP")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HrazenoZPSpecified() As Boolean
            Get
                Return Me.hrazenoZPFieldSpecified
            End Get
            Set
                ' Changing the flag raises its own PropertyChanged, separate from the one raised
                ' when HrazenoZP is set.
                Me.hrazenoZPFieldSpecified = value
                Me.RaisePropertyChanged("HrazenoZPSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Surovina() As String
            Get
                Return Me.surovinaField
            End Get
            Set
                Me.surovinaField = value
                Me.RaisePropertyChanged("Surovina")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property HVLPReg() As String
            Get
                Return Me.hVLPRegField
            End Get
            Set
                Me.hVLPRegField = value
                Me.RaisePropertyChanged("HVLPReg")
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
        Public Property EAN() As String
            Get
                Return Me.eANField
            End Get
            Set
                Me.eANField = value
                Me.RaisePropertyChanged("EAN")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property SerioveCislo() As String
            Get
                Return Me.serioveCisloField
            End Get
            Set
                Me.serioveCisloField = value
                Me.RaisePropertyChanged("SerioveCislo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property MnozstviKonopiZP() As Decimal
            Get
                Return Me.mnozstviKonopiZPField
            End Get
            Set
                ' MnozstviKonopiZP and its flag are set independently, so both must be assigned to
                ' produce the element.
                Me.mnozstviKonopiZPField = value
                Me.RaisePropertyChanged("MnozstviKonopiZP")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MnozstviKonopiZPSpecified() As Boolean
            Get
                Return Me.mnozstviKonopiZPFieldSpecified
            End Get
            Set
                Me.mnozstviKonopiZPFieldSpecified = value
                Me.RaisePropertyChanged("MnozstviKonopiZPSpecified")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same pattern as the other classes: setters call this after storing the value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class zprava_zep_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' A message of type zprava_zep_dotaz_type consists of Doklad, Zprava and Signature,
        ''' serialized in that order.
        ''' </summary>
        Private dokladField As pristupujici_doklad_dotaz_type

        Private zpravaField As zprava_dotaz_type

        Private signatureField As SignatureType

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

        ''' <summary>
        ''' Signature is written in the W3C XML-Signature namespace rather than the namespace of its
        ''' class, and comes last, after Doklad and Zprava. A reader therefore matches it by that
        ''' namespace as well as by its name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=2)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                ' The object is stored as given. Nothing omits the Signature element entirely.
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent is skipped when no handler is attached, so assigning Doklad, Zprava or
        ''' Signature needs no listener.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
