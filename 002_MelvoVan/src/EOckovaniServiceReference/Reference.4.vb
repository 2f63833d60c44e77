' Declares the classes that XmlSerializer maps to and from the service's XML messages. Each class
' holds private fields behind properties. Every setter stores its value and then raises
' PropertyChanged with the property's name. The patient types form one chain,
' lz_ztotozneni_pacient_type then ztotozneni_pacient_type, ending in either ulozeni_pacient_type
' or priprava_ztotozneni_pacient_type, and XmlInclude lets the serializer handle any subtype
' wherever a base type is declared. Request classes such as zruseni_dokladu_dotaz_type group a
' Doklad, a Zprava and, in some, a Signature. zruseni_dokladu_odpoved_type returns a Doklad,
' repeated Chyba elements and a ZpravaOdpoved.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace EOckovaniServiceReference
    
    ''' <summary>
    ''' Root of the patient chain. The XmlInclude list names each shown subtype, so a property
    ''' declared as this class can hold a derived instance. The serializer writes that instance with
    ''' an xsi:type attribute and reads it back as the right class. A subtype missing from this list
    ''' makes the serializer throw when it meets one. Serializable permits runtime serialization,
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory code
    ''' opens the file in the code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ztotozneni_pacient_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ulozeni_pacient_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(priprava_ztotozneni_pacient_type))>  _
    Public Class lz_ztotozneni_pacient_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The attribute on Totoznost puts this element in a different namespace from the class's
        ''' own type namespace. When the field is Nothing, no Totoznost element is written, because
        ''' the element is not marked nullable.
        ''' </summary>
        Private totoznostField As totoznost_type
        
        ''' <summary>
        ''' OckovaciPrukaz is the second element of this class, after Totoznost. Derived classes
        ''' restart their Order numbers at 0, and XmlSerializer writes base members before subclass
        ''' members. So these two elements always come first, even in ulozeni_pacient_type output.
        ''' </summary>
        Private ockovaciPrukazField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Totoznost() As totoznost_type
            Get
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
                ' The event fires on every assignment, even when the new value equals the old one,
                ' so listeners can see repeated notifications for an unchanged value.
                Me.RaisePropertyChanged("Totoznost")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property OckovaciPrukaz() As String
            Get
                Return Me.ockovaciPrukazField
            End Get
            Set
                Me.ockovaciPrukazField = value
                Me.RaisePropertyChanged("OckovaciPrukaz")
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden PropertyChangedEvent field, which
        ''' RaisePropertyChanged reads. Subscribers get the sender and the name string passed in by
        ''' each setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so the setters in ztotozneni_pacient_type and its subclasses raise this same
        ''' event instead of declaring a second one.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local before the test means that if another thread removes
            ' the last subscriber between the test and the call, the call still has a delegate and
            ' does not throw a null reference.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing, and the notification is skipped without
            ' error.
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ulozeni_pacient_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(priprava_ztotozneni_pacient_type))>  _
    Public Class ztotozneni_pacient_type
        Inherits lz_ztotozneni_pacient_type
        
        ''' <summary>
        ''' An enum is a value type and can never be Nothing. For that reason the serializer relies
        ''' on pohlaviFieldSpecified, not on the value, to decide whether a Pohlavi element appears.
        ''' </summary>
        Private pohlaviField As pohlavi
        
        ''' <summary>
        ''' This flag follows XmlSerializer's naming pattern of the property name plus Specified.
        ''' While it is False, Pohlavi is left out of the output even if it holds a value. After
        ''' reading, the flag is True only when the element was present.
        ''' </summary>
        Private pohlaviFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pohlavi() As pohlavi
            Get
                Return Me.pohlaviField
            End Get
            Set
                Me.pohlaviField = value
                ' Assigning Pohlavi does not touch PohlaviSpecified. A caller that sets only
                ' Pohlavi therefore sends XML without the element.
                Me.RaisePropertyChanged("Pohlavi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PohlaviSpecified() As Boolean
            Get
                Return Me.pohlaviFieldSpecified
            End Get
            Set
                ' XmlIgnore stops this flag from becoming an element of its own. Like the data
                ' properties, it still raises PropertyChanged.
                Me.pohlaviFieldSpecified = value
                Me.RaisePropertyChanged("PohlaviSpecified")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class ulozeni_pacient_type
        Inherits ztotozneni_pacient_type
        
        ''' <summary>
        ''' An ulozeni_pacient_type instance writes its inherited elements first: Totoznost and
        ''' OckovaciPrukaz, then Pohlavi. After those come CP, ZP, Telefon, Email, Notifikace and
        ''' Veznice, following this class's Order values 0 to 5.
        ''' </summary>
        Private cpField As String
        
        Private zpField As String
        
        ''' <summary>
        ''' The string fields are references. A field left Nothing produces no element at all, while
        ''' an empty string produces an empty element.
        ''' </summary>
        Private telefonField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Same pattern as pohlavi: notifikaceFieldSpecified must be True for Notifikace to be
        ''' written, and the serializer sets it to True when it reads the element.
        ''' </summary>
        Private notifikaceField As notifikace
        
        Private notifikaceFieldSpecified As Boolean
        
        ''' <summary>
        ''' Veznice has Order 5, so it follows the Notifikace position whether or not Notifikace is
        ''' actually written.
        ''' </summary>
        Private vezniceField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
                Me.RaisePropertyChanged("CP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ZP() As String
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
                Me.RaisePropertyChanged("ZP")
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
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Notifikace() As notifikace
            Get
                Return Me.notifikaceField
            End Get
            Set
                Me.notifikaceField = value
                ' Setting the enum leaves NotifikaceSpecified unchanged, because the two are
                ' independent fields with separate notifications.
                Me.RaisePropertyChanged("Notifikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NotifikaceSpecified() As Boolean
            Get
                Return Me.notifikaceFieldSpecified
            End Get
            Set
                Me.notifikaceFieldSpecified = value
                Me.RaisePropertyChanged("NotifikaceSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Veznice() As String
            Get
                Return Me.vezniceField
            End Get
            Set
                Me.vezniceField = value
                Me.RaisePropertyChanged("Veznice")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class priprava_ztotozneni_pacient_type
        Inherits ztotozneni_pacient_type
        
        ''' <summary>
        ''' priprava_ztotozneni_pacient_type is a sibling of ulozeni_pacient_type under
        ''' ztotozneni_pacient_type. Its output holds the inherited elements followed only by RC,
        ''' with none of the ulozeni_pacient_type fields.
        ''' </summary>
        Private rcField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property RC() As String
            Get
                Return Me.rcField
            End Get
            Set
                Me.rcField = value
                ' RaisePropertyChanged here is the inherited protected helper, so this change
                ' reaches subscribers of the same single event.
                Me.RaisePropertyChanged("RC")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class vypis_provedeneho_ockovani_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' vypis_provedeneho_ockovani_dotaz_type writes Doklad at Order 0 and then Zprava in the
        ''' namespace given on that element's attribute. Unlike zruseni_dokladu_dotaz_type and
        ''' zmena_ockovani_dotaz_type, this request has no Signature element.
        ''' </summary>
        Private dokladField As vypis_provedeneho_ockovani_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As vypis_provedeneho_ockovani_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' Replacing the whole Doklad object raises the event here. A change made inside
                ' the existing Doklad raises only that object's own notification, if it has one,
                ' and nothing on this class.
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
        
        ''' <summary>
        ''' This uses the same notification pattern as lz_ztotozneni_pacient_type. Each class here
        ''' that derives directly from Object declares its own copy of the event and its helper.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_dokladu_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ID_Dokladu is stored and written exactly as given. Nothing in this class checks its
        ''' format or whether it is empty.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' DataType date makes the serializer write only the calendar part. For example, a value
        ''' holding a time of 14:30 is written without the time and read back with a time of
        ''' midnight. Because Date is a value type, the element is always written, and an unset
        ''' field goes out as the minimum Date value.
        ''' </summary>
        Private datumZruseniField As Date
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumZruseni() As Date
            Get
                Return Me.datumZruseniField
            End Get
            Set
                Me.datumZruseniField = value
                Me.RaisePropertyChanged("DatumZruseni")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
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
        ''' zruseni_dokladu_odpoved_type writes Doklad, then any number of Chyba elements, then
        ''' ZpravaOdpoved, matching Order 0, 1 and 2.
        ''' </summary>
        Private dokladField As zruseni_dokladu_doklad_odpoved_type
        
        ''' <summary>
        ''' The array uses XmlElement rather than XmlArray, so each entry becomes a sibling Chyba
        ''' element with no wrapping element. When reading, the serializer builds the array from
        ''' those siblings. If none are present, the property can come back Nothing rather than as
        ''' an empty array.
        ''' </summary>
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zruseni_dokladu_doklad_odpoved_type
            Get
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
                Return Me.chybaField
            End Get
            Set
                Me.chybaField = value
                ' Assigning a new array raises the event. Replacing or changing an entry inside
                ' the existing array does not, because only this setter raises it.
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type1))>  _
    Public Class zruseni_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' zruseni_dokladu_doklad_dotaz_type is the base body of the cancellation request. Its
        ''' XmlInclude names zruseni_dokladu_doklad_dotaz_type1, so that subclass is accepted
        ''' wherever this type is declared. Its five elements are written in Order 0 to 4: Uzivatel,
        ''' Pracoviste, AutorizacniID, DatumZruseni, then DuvodZruseni.
        ''' </summary>
        Private uzivatelField As String
        
        Private pracovisteField As String
        
        Private autorizacniIDField As String
        
        ''' <summary>
        ''' DatumZruseni is written as a date only, because of DataType date. Being a value type, it
        ''' appears even if never assigned.
        ''' </summary>
        Private datumZruseniField As Date
        
        Private duvodZruseniField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' Same guarded call as the other helpers. It is also what the subclass
                ' zruseni_dokladu_doklad_dotaz_type1 calls from its ID_Dokladu setter.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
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
        ''' zruseni_dokladu_doklad_dotaz_type1 maps to an XML type with the same local name as its
        ''' base, but in the other namespace. The class needs the suffix because two classes in one
        ''' .NET namespace cannot share a name. ID_Dokladu is written after the five inherited
        ''' elements.
        ''' </summary>
        Private iD_DokladuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' This calls the RaisePropertyChanged inherited from
                ' zruseni_dokladu_doklad_dotaz_type, so subscribers to the base event also see
                ' this change.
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
        ''' Doklad is declared as the subclass, not the base. The serializer therefore reads this
        ''' element straight into zruseni_dokladu_doklad_dotaz_type1 and writes an instance of
        ''' exactly that class without an xsi:type attribute.
        ''' </summary>
        Private dokladField As zruseni_dokladu_doklad_dotaz_type1
        
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' Signature is written in the XML digital-signature namespace at Order 2, after Doklad and
        ''' Zprava. When it is Nothing, no signature element is written. This class neither computes
        ''' nor checks the signature's content.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zruseni_dokladu_doklad_dotaz_type1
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
                ' Zprava uses the namespace named on its attribute, not the class's own type
                ' namespace, so a reader must match both namespaces within one message.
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
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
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
        ''' zmena_ockovani_dotaz_type has the same three-part shape as zruseni_dokladu_dotaz_type:
        ''' Doklad, Zprava and Signature in that order. Only the Doklad type differs.
        ''' </summary>
        Private dokladField As zmena_ockovani_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zmena_ockovani_doklad_dotaz_type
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
                ' Like the other setters, this assignment only stores the object and notifies.
                ' Nothing is signed or serialized until the whole request is serialized.
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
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
        ''' zmena_ockovani_doklad_dotaz_type extends zalozeni_ockovani_doklad_dotaz_type. The
        ''' inherited elements are written first, and ID_Dokladu and AutorizacniID follow them at
        ''' this class's Order 0 and 1.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private autorizacniIDField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' This class does not declare RaisePropertyChanged. The call resolves to the one
                ' inherited through zalozeni_ockovani_doklad_dotaz_type.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AutorizacniID() As String
            Get
                Return Me.autorizacniIDField
            End Get
            Set
                ' AutorizacniID also appears on zruseni_dokladu_doklad_dotaz_type, but the two
                ' classes are not related by inheritance, so each keeps its own field and value.
                Me.autorizacniIDField = value
                Me.RaisePropertyChanged("AutorizacniID")
            End Set
        End Property
    End Class
    
End Namespace
