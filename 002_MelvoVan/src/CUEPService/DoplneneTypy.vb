' Types of the CUEP contract that its other files use and don't hold: copies of the same-XML-namespace
' types of the CUZO proxy (common), of zprava_bez_dotaz_type (EOckovaniServiceReference, common) and of the
' shapes that CUERLekovyZaznam and CUERService give (namespace set to this service's); then the types that
' no file holds, written from their use.
Namespace CUEPService

    ''' <summary>
    ''' Error record in the common namespace with four string elements written as Kod, Skupina,
    ''' Popis, Doporuceni. The Order values, not the source order, fix that sequence. XmlSerializer
    ''' requires every element member of a class to carry an Order once any one does, so a property
    ''' added here needs its own Order too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class chyba_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Stays Nothing when the XML has no Kod element. XmlSerializer then leaves the element out
        ''' when the object is written back, because no IsNullable is set on the attribute.
        ''' </summary>
        Private kodField As String

        Private skupinaField As String

        Private popisField As String

        Private doporuceniField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                ' Runs after the store and on every set, even when the new value equals the old
                ' one. Setting Kod to the same text twice notifies listeners twice.
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property

        ''' <summary>
        ''' Always written between Kod and Popis, because Order 1 places it there whatever the
        ''' declaration order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Skupina() As String
            Get
                Return Me.skupinaField
            End Get
            Set
                Me.skupinaField = value
                Me.RaisePropertyChanged("Skupina")
            End Set
        End Property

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

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Doporuceni() As String
            Get
                Return Me.doporuceniField
            End Get
            Set
                Me.doporuceniField = value
                Me.RaisePropertyChanged("Doporuceni")
            End Set
        End Property

        ''' <summary>
        ''' Declaring the event makes VB generate the hidden PropertyChangedEvent delegate field
        ''' that RaisePropertyChanged reads directly. One event serves all four properties, and only
        ''' the property name passed with it tells them apart.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter calls this after storing the new value, so a handler that reads the
        ''' property back sees the value just set.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The handler list is copied into a local before the test. A handler removed on
            ' another thread between the Is Nothing check and the call therefore cannot leave the
            ' invocation pointing at Nothing.
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Document-type record. PlatOd and PlatDo are written with XML Schema type date, so only the
    ''' year, month and day of each Date reach the XML and any time part is dropped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class typ_dokladu_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private verzeField As String

        Private prefixField As String

        Private popisField As String

        ''' <summary>
        ''' Date is a value type and can never be Nothing. With no PlatOdSpecified companion it is
        ''' always written, so an object whose PlatOd was never set still sends the default Date
        ''' value.
        ''' </summary>
        Private platOdField As Date

        Private platDoField As Date

        ''' <summary>
        ''' Follows the XmlSerializer convention where a Boolean named after a member plus Specified
        ''' decides whether that member is written. While it is False, PlatDo is left out of the XML
        ''' whatever date it holds. On reading, the serializer sets it True only when a PlatDo
        ''' element is present.
        ''' </summary>
        Private platDoFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Verze() As String
            Get
                Return Me.verzeField
            End Get
            Set
                Me.verzeField = value
                Me.RaisePropertyChanged("Verze")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Prefix() As String
            Get
                Return Me.prefixField
            End Get
            Set
                Me.prefixField = value
                Me.RaisePropertyChanged("Prefix")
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property PlatOd() As Date
            Get
                Return Me.platOdField
            End Get
            Set
                ' The full Date, time of day included, is stored and reported to listeners. Only
                ' serialization cuts it to a date, so code reading PlatOd back before a round trip
                ' still sees the time.
                Me.platOdField = value
                Me.RaisePropertyChanged("PlatOd")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=4)>  _
        Public Property PlatDo() As Date
            Get
                Return Me.platDoField
            End Get
            Set
                ' Storing a date here leaves platDoFieldSpecified untouched. A caller who sets
                ' only PlatDo still sends no PlatDo element until PlatDoSpecified is also set to
                ' True.
                Me.platDoField = value
                Me.RaisePropertyChanged("PlatDo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PlatDoSpecified() As Boolean
            Get
                Return Me.platDoFieldSpecified
            End Get
            Set
                ' XmlIgnore keeps the flag itself out of the XML. Changing it still raises
                ' PropertyChanged under its own name, separately from any PlatDo notification.
                Me.platDoFieldSpecified = value
                Me.RaisePropertyChanged("PlatDoSpecified")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The same local-copy guard as in chyba_type: the test and the call both use one
            ' snapshot of the handler list.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class verze_aplikace_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private verzeField As String

        Private nazevField As String

        ''' <summary>
        ''' Array of document types. The element name Doklad on the property makes each item a
        ''' repeated Doklad element directly under this type, with no wrapping array element. A
        ''' Nothing array writes no Doklad element, and on reading, each Doklad element found
        ''' becomes one item in document order.
        ''' </summary>
        Private dokladField() As typ_dokladu_type

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Verze() As String
            Get
                Return Me.verzeField
            End Get
            Set
                Me.verzeField = value
                Me.RaisePropertyChanged("Verze")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute("Doklad", Order:=2)>  _
        Public Property Doklad() As typ_dokladu_type()
            Get
                Return Me.dokladField
            End Get
            Set
                ' The array is stored by reference, so changing one of its items later raises
                ' nothing here. Only assigning a whole new array notifies listeners.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class app_info_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Nested version record. When it is Nothing, the AktualniVerze element is left out
        ''' entirely, and the Date that follows is still written.
        ''' </summary>
        Private aktualniVerzeField As verze_aplikace_type

        ''' <summary>
        ''' Unlike PlatOd and PlatDo, this Date has no DataType, so XmlSerializer writes it as a
        ''' full xs:dateTime with the time of day. It has no Specified companion, so it is always
        ''' written.
        ''' </summary>
        Private datumCasServeruField As Date

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property AktualniVerze() As verze_aplikace_type
            Get
                Return Me.aktualniVerzeField
            End Get
            Set
                Me.aktualniVerzeField = value
                Me.RaisePropertyChanged("AktualniVerze")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DatumCasServeru() As Date
            Get
                Return Me.datumCasServeruField
            End Get
            Set
                Me.datumCasServeruField = value
                Me.RaisePropertyChanged("DatumCasServeru")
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class app_info_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The type has no properties, so an instance serializes as an empty element of its own
        ''' name. On reading, XmlSerializer skips any child content instead of storing it.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class davka_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Requester identity, made of the Uzivatel and Pracoviste strings of
        ''' identifikace_pristupujiciho_type further down this file.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type

        ''' <summary>
        ''' Written after Pristupujici, as Order 1 requires. When it is Nothing, the request carries
        ''' no Filtr element.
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class davka_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Doklad, holding the requester and the filter, is written before the Zprava header,
        ''' following Order 0 then 1. Neither property names a namespace, so both elements take the
        ''' common namespace set on this type.
        ''' </summary>
        Private dokladField As davka_dokladu_doklad_dotaz_type

        Private zpravaField As zprava_dotaz_type

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As davka_dokladu_doklad_dotaz_type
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<summary>
    '''Informace o identifikované osobě
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class identifikovana_osoba_type
      Inherits Object
      Implements System.ComponentModel.INotifyPropertyChanged

      ''' <summary>
      ''' Plain string written first. The name that follows is a nested type, so a Nothing Jmeno
      ''' drops its whole element rather than writing an empty one.
      ''' </summary>
      Private kodField As String

      Private jmenoField As jmeno_osoby_type

      <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
      Public Property Kod() As String
        Get
          Return Me.kodField
        End Get
        Set
          Me.kodField = value
          Me.RaisePropertyChanged("Kod")
        End Set
      End Property

      <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
      Public Property Jmeno() As jmeno_osoby_type
        Get
          Return Me.jmenoField
        End Get
        Set
          Me.jmenoField = value
          Me.RaisePropertyChanged("Jmeno")
        End Set
      End Property

      Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

      Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent already does nothing when no handler is attached. This shorter form therefore
        ' needs no Is Nothing test, unlike the local-copy pattern in the classes above.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
      End Sub
    End Class

    ''' <summary>
    ''' Request built from a Doklad that holds only the requester identification and a Zprava
    ''' header. It keeps the same Doklad-then-Zprava order as davka_dokladu_dotaz_type, but without
    ''' the filter.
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
            ' Every setter of this class goes through here, so listeners get one notification per
            ' assignment, including assignments made while building the request.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' The Doklad part of zprava_bez_dotaz_type, with the single element Pristupujici. Leaving out
    ''' Inherits Object changes nothing, because every VB class derives from Object.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")> _
    Public Class pristupujici_doklad_dotaz_type
        Implements System.ComponentModel.INotifyPropertyChanged

        Private pristupujiciField As identifikace_pristupujiciho_type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set(ByVal value As identifikace_pristupujiciho_type)
                ' The explicit value parameter is the same one the other setters in this file use
                ' implicitly, so behaviour is identical.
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
    ''' Requester identity as two strings, Uzivatel then Pracoviste. A string left Nothing is
    ''' omitted from the XML rather than written as an empty element.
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
            ' Raised after each store, so a handler sees Uzivatel and Pracoviste change one at a
            ' time, never both at once.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_vydavajici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Dispensing party in the cuep namespace: Lekarnik, ICZ, Telefon and PZS, in that order.
        ''' Partial lets other Partial declarations named nacteni_vydavajici_type in this namespace
        ''' add members to this same class.
        ''' </summary>
        Private lekarnikField As identifikovana_osoba_type

        ''' <summary>
        ''' Because the attribute sets no element name, the property name ICZ, not this lowercase
        ''' field name, becomes the XML element name.
        ''' </summary>
        Private iCZField As String

        Private telefonField As String

        Private pZSField As identifikovany_poskytovatel_type

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Lekarnik() As identifikovana_osoba_type
            Get
                ' The Lekarnik element reuses identifikovana_osoba_type from the common namespace,
                ' but the element itself is written in cuep, the namespace of this containing
                ' type.
                Return Me.lekarnikField
            End Get
            Set
                Me.lekarnikField = value
                Me.RaisePropertyChanged("Lekarnik")
            End Set
        End Property

        '''<remarks/>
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

        '''<remarks/>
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PZS() As identifikovany_poskytovatel_type
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
                Me.RaisePropertyChanged("PZS")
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

    ' Request of ZalozitVydej: the shape of zalozeni_predpisu_epo_dotaz_type around the dispense's Doklad.
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zalozeni_vydeje_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The cuep-namespace Doklad part of the dispense request, written first as Order 0.
        ''' </summary>
        Private dokladField As zalozeni_vydeje_epo_doklad_dotaz_type

        ''' <summary>
        ''' Header from the common namespace. The Zprava property overrides the element namespace,
        ''' so this one element is written as common while its parent type belongs to cuep.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type

        ''' <summary>
        ''' Written last, in the XML Signature namespace its property names. When it is Nothing,
        ''' XmlSerializer writes no Signature element at all.
        ''' </summary>
        Private signatureField As SignatureType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zalozeni_vydeje_epo_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property

        '''<remarks/>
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ' Named only in signatures of operations no job calls; the code leaves Signature Nothing (HackBehavior signs on the wire).

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class seznam_predpisu_dle_dokladu_dotaz_type
    End Class

    ''' <summary>
    ''' Memberless cuep type. It serializes as an empty element, and any child content read into it
    ''' is skipped, so an instance carries no data either way.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class seznam_predpisu_dle_dokladu_odpoved_type
    End Class

    ''' <summary>
    ''' Same empty shape: only the element name and its cuep namespace survive a round trip.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class overeni_mnozstevni_limit_odpoved_type
    End Class

    ''' <summary>
    ''' Memberless as well; reading fills nothing, and writing yields an empty element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_vydany_zp_epo_type
    End Class

    ''' <summary>
    ''' Empty cuep type. A reply read into it keeps only the fact that the element was present.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class nacteni_zkraceny_vydej_epo_reklamace_odpoved_type
    End Class

    ''' <summary>
    ''' Carries no members, so any revision content sent into it is not kept.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class ulozeni_vydeje_epo_doklad_revize_type
    End Class

    ''' <summary>
    ''' Memberless cuep type, serialized as an empty element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class ulozeni_vydeje_lecebna_epo_type
    End Class

    ''' <summary>
    ''' Bound to the XML Signature namespace so that the Signature property of
    ''' zalozeni_vydeje_epo_dotaz_type resolves to it. With no members, any signature content read
    ''' into it is dropped.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Class SignatureType
    End Class

End Namespace
