' Defines XML-serializable data classes that XmlSerializer turns into request and response message
' bodies, and fills back in from them. Each class stores values in private fields behind
' properties whose setters assign the field and then raise PropertyChanged with the property's
' name. The outer query classes pair a Doklad part with a Zprava part; the response class pairs an
' array of Predpis items with a ZpravaOdpoved part. XmlElement Order values fix the order of child
' elements on write and the order expected on read. Some members are placed in a different XML
' namespace from their class's own.
Namespace CUEPService
    
    ''' <summary>
    ''' Extends totoznost_type by adding one element, Kod. Its Order of 0 is counted among this
    ''' class's own members. The inherited members are handled by the serializer through the base
    ''' type. The setter calls RaisePropertyChanged, which is not declared here, so it must come
    ''' from totoznost_type or one of its own bases.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class totoznost_kod_type
        Inherits totoznost_type
        
        ''' <summary>
        ''' Holds Nothing until it is set or read from XML. XmlSerializer leaves a Nothing string
        ''' element out of the output rather than writing it as empty.
        ''' </summary>
        Private kodField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                ' Raised after the field is assigned, so a handler that reads Kod sees the new
                ' value. Assigning the same value again still raises the event, because no
                ' comparison is made.
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes the Doklad part of the quantity-limit query. It holds three references:
    ''' Pristupujici, Pacient and ZP. None of them is checked or created by this class, so a caller
    ''' must fill in each one the message needs before serializing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class overeni_omezeni_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        Private pacientField As zkraceny_pacient_type
        
        Private zpField As overeni_mnozstvi_zp_type
        
        ''' <summary>
        ''' This element is written in a different XML namespace from the class's own. Reading an
        ''' element with the same name in the wrong namespace leaves this property Nothing instead
        ''' of failing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Pacient() As zkraceny_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        ''' <summary>
        ''' Without a Namespace argument, ZP is written in this class's own namespace, unlike the
        ''' two elements before it. Once one member sets Order, XmlSerializer requires every
        ''' serialized member to set it, so any new property needs the next free number, here 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ZP() As overeni_mnozstvi_zp_type
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
                Me.RaisePropertyChanged("ZP")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared directly on this class instead of a shared base, so each class in this file has
        ''' its own event and its own raising method.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' In Visual Basic, RaiseEvent does nothing when no handler is attached, so no null
            ' check is needed. The sender is the instance whose property changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer envelope of the quantity-limit query. Doklad, the body defined just above, comes
    ''' first, followed by the Zprava header in the other namespace. Replacing Doklad raises a
    ''' change for Doklad only. Edits made later inside the nested object raise events on that
    ''' object and not on this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class overeni_mnozstevni_limit_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds a reference, not a copy, so changes made through the caller's variable after
        ''' assignment show up in what gets serialized.
        ''' </summary>
        Private dokladField As overeni_omezeni_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As overeni_omezeni_doklad_dotaz_type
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One item of the response array. It holds a start date and three strings. The class gives no
    ''' default for any of them and does not validate them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_signalni_kod_epo_predpis
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datumZahajeniField As Date
        
        Private specifikacePozadavkuField As String
        
        Private zduvodneniField As String
        
        Private zpField As String
        
        ''' <summary>
        ''' DataType "date" makes XmlSerializer write only the calendar day, for example 2024-03-05,
        ''' and drop the time of day. A value never set is written as 0001-01-01, because Date is a
        ''' value type and there is no companion Specified flag to leave the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumZahajeni() As Date
            Get
                Return Me.datumZahajeniField
            End Get
            Set
                Me.datumZahajeniField = value
                Me.RaisePropertyChanged("DatumZahajeni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SpecifikacePozadavku() As String
            Get
                Return Me.specifikacePozadavkuField
            End Get
            Set
                Me.specifikacePozadavkuField = value
                Me.RaisePropertyChanged("SpecifikacePozadavku")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Zduvodneni() As String
            Get
                Return Me.zduvodneniField
            End Get
            Set
                Me.zduvodneniField = value
                Me.RaisePropertyChanged("Zduvodneni")
            End Set
        End Property
        
        ''' <summary>
        ''' Here ZP is a plain string, while the quantity-limit body uses the same element name for
        ''' a complex type. The two classes share the name but not the shape.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ZP() As String
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
                Me.RaisePropertyChanged("ZP")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response to the signal-code query. A batch of prescription items is carried in Doklad,
    ''' alongside the ZpravaOdpoved header in the other namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_signalni_kod_epo_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The array is stored as given. Replacing an element inside it does not go through the
        ''' setter, so no PropertyChanged is raised for that change.
        ''' </summary>
        Private dokladField() As nacteni_predpisu_signalni_kod_epo_predpis
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        ''' <summary>
        ''' These attributes make the array a wrapper element named Doklad holding one Predpis
        ''' element per item. Because IsNullable is False, Nothing entries are skipped rather than
        ''' written as nil. A Nothing array leaves out the wrapper entirely, while an empty array
        ''' writes an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=0),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Predpis", IsNullable:=False)>  _
        Public Property Doklad() As nacteni_predpisu_signalni_kod_epo_predpis()
            Get
                Return Me.dokladField
            End Get
            Set
                ' On deserialization, XmlSerializer builds the whole array and then assigns it
                ' through this setter, so a handler fires once per message, not once per item.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Body of the signal-code query. It carries the code string, an identity element and the
    ''' accessing-party element, in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_signalni_kod_epo_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private signalniKodField As String
        
        ''' <summary>
        ''' Declared as the base identity type. XmlSerializer can read or write a derived type such
        ''' as totoznost_kod_type here only if that subtype is known to the serializer, in which
        ''' case an xsi:type attribute marks it in the XML.
        ''' </summary>
        Private totoznostField As totoznost_type
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SignalniKod() As String
            Get
                Return Me.signalniKodField
            End Get
            Set
                Me.signalniKodField = value
                Me.RaisePropertyChanged("SignalniKod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Totoznost() As totoznost_type
            Get
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
                Me.RaisePropertyChanged("Totoznost")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=2)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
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
    ''' Outer envelope of the signal-code query. It follows the same Doklad-then-Zprava pattern as
    ''' the quantity-limit envelope, with its own body type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_signalni_kod_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As nacteni_predpisu_signalni_kod_epo_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_predpisu_signalni_kod_epo_doklad_dotaz_type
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Body of the query for items changed within a date range. The range is given by DatumOd and
    ''' DatumDo, followed by the accessing-party element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_se_zmenou_epo_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Both dates default to 0001-01-01 and are always written. The setters accept any pair,
        ''' including DatumOd later than DatumDo, because no comparison is made here.
        ''' </summary>
        Private datumOdField As Date
        
        Private datumDoField As Date
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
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
        
        ''' <summary>
        ''' Like DatumOd, only the day part is serialized. A time of 23:59 set here therefore
        ''' reaches the XML as the same date as 00:00.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=2)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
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
    ''' Outer envelope of the date-range query. Its Doklad body comes first and its Zprava header
    ''' second, with the header in the other namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_predpisu_se_zmenou_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As nacteni_predpisu_se_zmenou_epo_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_predpisu_se_zmenou_epo_doklad_dotaz_type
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The name string passed in must match the property name exactly, since this method
            ' does not check it. A handler compares against it, for example "Doklad", to decide
            ' what to refresh.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
