' Defines XML-serializable data classes for the request and response bodies of CUERService, all
' mapped into one XML namespace by their XmlType attributes. The request classes each hold a
' Doklad body and a Zprava part, and the body classes hold further nested types, so an
' XmlSerializer walks this object tree and writes child elements in the Order number set on each
' property. Every setter stores its value and then raises PropertyChanged with the property's
' name. Optional value-type elements are paired with an XmlIgnore'd ...Specified flag, and the
' serializer writes such an element only while its flag is True.
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace CUERService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class davka_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the Order 0 element. Nothing makes XmlSerializer leave the Doklad element out, and
        ''' deserializing a document that contains it assigns an instance through the Doklad setter,
        ''' which also raises PropertyChanged.
        ''' </summary>
        Private dokladField As davka_dokladu_doklad_dotaz_type
        
        ''' <summary>
        ''' Written as Order 1, so in the XML the Zprava element always follows Doklad, whatever
        ''' order the properties were assigned in.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As davka_dokladu_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' Raised after the field is stored, so a handler that reads Doklad sees the new
                ' value. There is no equality check, so assigning the same instance again still
                ' notifies.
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
        
        ''' <summary>
        ''' Declared with Implements so binding code that only knows INotifyPropertyChanged receives
        ''' the notifications raised by every setter in this class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With no subscribers RaiseEvent does nothing. The name string is passed through
            ' unchecked, so it must match the property name exactly for a binding to react.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class davka_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Pristupujici is written first (Order 0) and Filtr second. Either may be Nothing, in
        ''' which case its element is omitted rather than written empty.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Filtr holds only a date value; see filtr_doklady_datum_type below. Changing Datum on an
        ''' existing filtr raises PropertyChanged on that filtr object, not on this one.
        ''' </summary>
        Private filtrField As filtr_doklady_datum_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Filtr() As filtr_doklady_datum_type
            Get
                Return Me.filtrField
            End Get
            Set
                Me.filtrField = value
                Me.RaisePropertyChanged("Filtr")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class filtr_doklady_datum_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type with no Specified flag, so Datum is always serialized. DataType
        ''' date writes only the calendar day and drops any time of day, and an object whose Datum
        ''' was never set writes Date's default value (MinValue).
        ''' </summary>
        Private datumField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property Datum() As Date
            Get
                Return Me.datumField
            End Get
            Set
                Me.datumField = value
                Me.RaisePropertyChanged("Datum")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class zprava_bez_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unlike the request classes, this wrapper carries only a Zprava of zprava_odpoved_type
        ''' and no Doklad. It serializes to a single child element, or to none when the field is
        ''' Nothing.
        ''' </summary>
        Private zpravaField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Zprava() As zprava_odpoved_type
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class zalozeni_predpisu_erp_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Doklad is declared as zalozeni_predpisu_erp_doklad_dotaz_type. Because of the XmlInclude
        ''' on that class it can also hold a zmena_predpisu_erp_doklad_dotaz_type instance, which
        ''' the serializer tags with xsi:type.
        ''' </summary>
        Private dokladField As zalozeni_predpisu_erp_doklad_dotaz_type
        
        ''' <summary>
        ''' Order 1, after Doklad and before Signature, so the Signature element is always the last
        ''' child.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' Written last (Order 2) and in the XML digital signature namespace rather than the class
        ''' namespace. This class only carries the SignatureType object and neither creates nor
        ''' checks a signature.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zalozeni_predpisu_erp_doklad_dotaz_type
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
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zmena_predpisu_erp_doklad_dotaz_type))>  _
    Partial Public Class zalozeni_predpisu_erp_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Elements run in a fixed sequence from DatumVystaveni (Order 0) to ModryPruh (Order 14).
        ''' DatumVystaveni and PlatnostDo have no Specified flag, so both are always written with
        ''' their date part only, even when never assigned.
        ''' </summary>
        Private datumVystaveniField As Date
        
        Private platnostDoField As Date
        
        ''' <summary>
        ''' Written only while akutniFieldSpecified is True. Setting Akutni = True without also
        ''' setting AkutniSpecified = True sends no Akutni element at all.
        ''' </summary>
        Private akutniField As Boolean
        
        ''' <summary>
        ''' Not serialized itself, because its property carries XmlIgnore. The serializer sets it to
        ''' True when it reads an Akutni element, so after deserializing, False means the element
        ''' was absent, not that the value was False.
        ''' </summary>
        Private akutniFieldSpecified As Boolean
        
        Private rodinaField As Boolean
        
        ''' <summary>
        ''' Same pairing as for Akutni. Rodina, Preshranicni, Opakovani, UpozornitLekare,
        ''' DruhPojisteni and ModryPruh each keep a separate flag, and that flag alone decides
        ''' whether their element is written.
        ''' </summary>
        Private rodinaFieldSpecified As Boolean
        
        Private preshranicniField As Boolean
        
        Private preshranicniFieldSpecified As Boolean
        
        ''' <summary>
        ''' With OpakovaniSpecified False the element is omitted whatever the value. With it True, a
        ''' value of 0 is written as an Opakovani element holding 0, so 0 and absent stay distinct.
        ''' </summary>
        Private opakovaniField As Integer
        
        Private opakovaniFieldSpecified As Boolean
        
        Private pacientField As ulozeni_pacient_type
        
        Private predepisujiciField As ulozeni_predepisujici_type
        
        Private doporucujiciField As ulozeni_doporucujici_type
        
        ''' <summary>
        ''' Each array item becomes its own PLP element placed directly in the document, with no
        ''' wrapping element. An array of three items writes three consecutive PLP elements, and
        ''' Nothing or an empty array writes none.
        ''' </summary>
        Private pLPField() As ulozeni_predepsany_lp_erp_type
        
        ''' <summary>
        ''' A Nothing string omits the Pozn element, while an empty string writes an empty one, so
        ''' the two are not the same in the XML.
        ''' </summary>
        Private poznField As String
        
        Private upozornitLekareField As upozornit_lekare
        
        Private upozornitLekareFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stav has no Specified flag, so it is always emitted. An object that never had Stav
        ''' assigned writes the enum's default value.
        ''' </summary>
        Private stavField As stav_elektronickeho_receptu
        
        ''' <summary>
        ''' Written only when DruhPojisteniSpecified is True, like the other flagged members.
        ''' Setting DruhPojisteni alone leaves the element out.
        ''' </summary>
        Private druhPojisteniField As druh_pojisteni
        
        Private druhPojisteniFieldSpecified As Boolean
        
        Private modryPruhField As Boolean
        
        ''' <summary>
        ''' ModryPruh follows DruhPojisteni as the last element. Its flag works like
        ''' AkutniSpecified, so a False value is sent only when ModryPruhSpecified is True.
        ''' </summary>
        Private modryPruhFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property PlatnostDo() As Date
            Get
                Return Me.platnostDoField
            End Get
            Set
                Me.platnostDoField = value
                Me.RaisePropertyChanged("PlatnostDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Akutni() As Boolean
            Get
                Return Me.akutniField
            End Get
            Set
                Me.akutniField = value
                Me.RaisePropertyChanged("Akutni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AkutniSpecified() As Boolean
            Get
                Return Me.akutniFieldSpecified
            End Get
            Set
                Me.akutniFieldSpecified = value
                ' Flag changes raise their own notification under the ...Specified name, separate
                ' from the one for Akutni itself. A handler watching only Akutni therefore misses
                ' when the element is switched on or off.
                Me.RaisePropertyChanged("AkutniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Rodina() As Boolean
            Get
                Return Me.rodinaField
            End Get
            Set
                Me.rodinaField = value
                Me.RaisePropertyChanged("Rodina")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RodinaSpecified() As Boolean
            Get
                Return Me.rodinaFieldSpecified
            End Get
            Set
                Me.rodinaFieldSpecified = value
                Me.RaisePropertyChanged("RodinaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Preshranicni() As Boolean
            Get
                Return Me.preshranicniField
            End Get
            Set
                Me.preshranicniField = value
                Me.RaisePropertyChanged("Preshranicni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PreshranicniSpecified() As Boolean
            Get
                Return Me.preshranicniFieldSpecified
            End Get
            Set
                Me.preshranicniFieldSpecified = value
                Me.RaisePropertyChanged("PreshranicniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Opakovani() As Integer
            Get
                Return Me.opakovaniField
            End Get
            Set
                Me.opakovaniField = value
                Me.RaisePropertyChanged("Opakovani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OpakovaniSpecified() As Boolean
            Get
                Return Me.opakovaniFieldSpecified
            End Get
            Set
                Me.opakovaniFieldSpecified = value
                Me.RaisePropertyChanged("OpakovaniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Pacient() As ulozeni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Predepisujici() As ulozeni_predepisujici_type
            Get
                Return Me.predepisujiciField
            End Get
            Set
                Me.predepisujiciField = value
                Me.RaisePropertyChanged("Predepisujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Doporucujici() As ulozeni_doporucujici_type
            Get
                Return Me.doporucujiciField
            End Get
            Set
                Me.doporucujiciField = value
                Me.RaisePropertyChanged("Doporucujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("PLP", Order:=9)>  _
        Public Property PLP() As ulozeni_predepsany_lp_erp_type()
            Get
                Return Me.pLPField
            End Get
            Set
                Me.pLPField = value
                ' Only assigning a new array raises PropertyChanged. Replacing or editing items
                ' inside the existing array raises nothing on this object.
                Me.RaisePropertyChanged("PLP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Pozn() As String
            Get
                Return Me.poznField
            End Get
            Set
                Me.poznField = value
                Me.RaisePropertyChanged("Pozn")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property UpozornitLekare() As upozornit_lekare
            Get
                Return Me.upozornitLekareField
            End Get
            Set
                Me.upozornitLekareField = value
                Me.RaisePropertyChanged("UpozornitLekare")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UpozornitLekareSpecified() As Boolean
            Get
                Return Me.upozornitLekareFieldSpecified
            End Get
            Set
                Me.upozornitLekareFieldSpecified = value
                Me.RaisePropertyChanged("UpozornitLekareSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property Stav() As stav_elektronickeho_receptu
            Get
                Return Me.stavField
            End Get
            Set
                Me.stavField = value
                Me.RaisePropertyChanged("Stav")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DruhPojisteni() As druh_pojisteni
            Get
                Return Me.druhPojisteniField
            End Get
            Set
                Me.druhPojisteniField = value
                Me.RaisePropertyChanged("DruhPojisteni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DruhPojisteniSpecified() As Boolean
            Get
                Return Me.druhPojisteniFieldSpecified
            End Get
            Set
                Me.druhPojisteniFieldSpecified = value
                Me.RaisePropertyChanged("DruhPojisteniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property ModryPruh() As Boolean
            Get
                Return Me.modryPruhField
            End Get
            Set
                Me.modryPruhField = value
                Me.RaisePropertyChanged("ModryPruh")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ModryPruhSpecified() As Boolean
            Get
                Return Me.modryPruhFieldSpecified
            End Get
            Set
                Me.modryPruhFieldSpecified = value
                Me.RaisePropertyChanged("ModryPruhSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as the other classes: every setter above calls this with its own
            ' property name, including the ...Specified setters.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
