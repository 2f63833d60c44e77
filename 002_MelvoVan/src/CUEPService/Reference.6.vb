' Holds XML-serializable data classes for requests and responses exchanged in two XML namespaces,
' one tagged cuep and one tagged common. Each dotaz class pairs a doklad payload with a
' zprava_dotaz_type message part. The odpoved class pairs its doklad payload with a
' zprava_odpoved_type part in the same way. Every class stores plain fields behind properties
' whose setters raise INotifyPropertyChanged. XmlElementAttribute Order values fix the sequence in
' which XmlSerializer writes and expects child elements, so a payload object must be fully
' assigned before the enclosing object is serialized.
Namespace CUEPService
    
    ''' <summary>
    ''' XmlType puts this class and its unqualified child elements in the cuep namespace.
    ''' DebuggerStepThrough makes the debugger step over these accessors. DesignerCategory "code"
    ''' makes Visual Studio open the file as code instead of in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_udaju_poukazu_doklad_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the raw value behind ID_Dokladu. Any code that writes this field directly skips
        ''' the PropertyChanged notification, so bound listeners would not see the change.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        Private zpField As String
        
        Private cpField As String
        
        ''' <summary>
        ''' XmlSerializer requires that if any member of a class sets Order, every serialized member
        ''' of that class sets it; otherwise it throws InvalidOperationException when it builds the
        ''' mapping. Here the elements are written as ID_Dokladu, Pristupujici, ZP, CP, so a new
        ''' member needs the next free Order value, 4.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                ' The field is stored before the event is raised, so a handler that reads
                ' ID_Dokladu back gets the new value. The event fires on every assignment,
                ' including one that repeats the current value.
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        ''' <summary>
        ''' The Namespace override writes this element in the common namespace while its siblings
        ''' stay in cuep. If this argument is removed, the element moves to cuep and no longer
        ''' matches documents that place it in common.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing string is left out of the output because XmlElementAttribute here does not set
        ''' IsNullable, so an unset ZP produces no element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ZP() As String
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
                Me.RaisePropertyChanged("ZP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
                Me.RaisePropertyChanged("CP")
            End Set
        End Property
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides the event from default IntelliSense listings. It stays
        ''' fully usable for binding frameworks that subscribe through INotifyPropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so the setters need no null check
        ''' before calling this. It is Protected so that a subclass can raise notifications for
        ''' values it computes itself.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope: Doklad carries the zmena_udaju_poukazu payload and Zprava the shared
    ''' message part. They are serialized in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_udaju_poukazu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' If Doklad is left as Nothing, XmlSerializer omits the element rather than writing an
        ''' empty one.
        ''' </summary>
        Private dokladField As zmena_udaju_poukazu_doklad_type
        
        Private zpravaField As zprava_dotaz_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zmena_udaju_poukazu_doklad_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        ''' <summary>
        ''' Zprava is written in the common namespace even though this class sits in cuep, the same
        ''' split used by Pristupujici.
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
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Payload for zmena_stavu_schvalovani_predpisu. It adds AutorizacniID and a Stav of its own
    ''' dedicated type to the identifier and Pristupujici fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_stavu_schvalovani_predpisu_doklad_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private iD_DokladuField As String
        
        Private autorizacniIDField As String
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' The type of this field is declared for this class alone and differs from the Stav type
        ''' in zmena_stavu_predpisu_doklad_type, so values cannot be copied between the two classes
        ''' without conversion.
        ''' </summary>
        Private stavField As zmena_stavu_schvalovani_predpisu_doklad_typeStav
        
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
        
        ''' <summary>
        ''' Because AutorizacniID takes Order 1, Pristupujici moves to 2 and Stav to 3. The element
        ''' sequence is therefore ID_Dokladu, AutorizacniID, Pristupujici, Stav.
        ''' </summary>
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
        
        ''' <summary>
        ''' The common namespace override matches the one on the other classes' Pristupujici, so the
        ''' same identifikace_pristupujiciho_type instance serializes identically in either payload.
        ''' </summary>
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
        
        ''' <summary>
        ''' Stav is last in the sequence. If Order is edited so that two members share a value, the
        ''' serializer's element sequence is no longer the one described above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Stav() As zmena_stavu_schvalovani_predpisu_doklad_typeStav
            Get
                Return Me.stavField
            End Get
            Set
                Me.stavField = value
                Me.RaisePropertyChanged("Stav")
            End Set
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for the schvalovani payload, built the same way as the other dotaz classes:
    ''' Doklad first in cuep, then Zprava in common.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_stavu_schvalovani_predpisu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As zmena_stavu_schvalovani_predpisu_doklad_type
        
        Private zpravaField As zprava_dotaz_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zmena_stavu_schvalovani_predpisu_doklad_type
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
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Payload for zmena_stavu_predpisu. It has no AutorizacniID, so Stav takes Order 2 directly
    ''' after Pristupujici.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_stavu_predpisu_doklad_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private iD_DokladuField As String
        
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Holds a stav_elektronickeho_poukazu value, the type Stav uses in this class in place of
        ''' the schvalovani class's own Stav type.
        ''' </summary>
        Private stavField As stav_elektronickeho_poukazu
        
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
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Stav() As stav_elektronickeho_poukazu
            Get
                Return Me.stavField
            End Get
            Set
                Me.stavField = value
                Me.RaisePropertyChanged("Stav")
            End Set
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope wrapping zmena_stavu_predpisu_doklad_type with the shared
    ''' zprava_dotaz_type, serialized as Doklad then Zprava.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Public Class zmena_stavu_predpisu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As zmena_stavu_predpisu_doklad_type
        
        Private zpravaField As zprava_dotaz_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zmena_stavu_predpisu_doklad_type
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
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike the classes above, XmlType puts this class in the common namespace. Its child element
    ''' is therefore written in common without any per-member override.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class nacteni_informace_o_zrusenem_dokladu_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the single zruseni_type element. When it is Nothing, the response carries an empty
        ''' Doklad element.
        ''' </summary>
        Private informaceOZruseniField As zruseni_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property InformaceOZruseni() As zruseni_type
            Get
                Return Me.informaceOZruseniField
            End Get
            Set
                Me.informaceOZruseniField = value
                Me.RaisePropertyChanged("InformaceOZruseni")
            End Set
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Cancellation details in the common namespace: a timestamp followed by a text reason.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type, so this field defaults to Date.MinValue rather than Nothing. With
        ''' no companion Specified flag, XmlSerializer always writes DatumCasZruseni, even when the
        ''' value was never set.
        ''' </summary>
        Private datumCasZruseniField As Date
        
        Private duvodZruseniField As String
        
        ''' <summary>
        ''' Serialized as an xs:dateTime element. The Kind of the assigned Date decides whether an
        ''' offset or Z suffix appears in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DatumCasZruseni() As Date
            Get
                Return Me.datumCasZruseniField
            End Get
            Set
                Me.datumCasZruseniField = value
                Me.RaisePropertyChanged("DatumCasZruseni")
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing reason omits the DuvodZruseni element, while an empty string writes an empty
        ''' element, so the two cases are distinguishable on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DuvodZruseni() As String
            Get
                Return Me.duvodZruseniField
            End Get
            Set
                Me.duvodZruseniField = value
                Me.RaisePropertyChanged("DuvodZruseni")
            End Set
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response envelope: the cancellation payload comes first, followed by the zprava_odpoved_type
    ''' message part, both in the common namespace declared by XmlType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class nacteni_informace_o_zrusenem_dokladu_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dokladField As nacteni_informace_o_zrusenem_dokladu_doklad_odpoved_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_informace_o_zrusenem_dokladu_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        ''' <summary>
        ''' No Namespace argument is needed here, since the element inherits this class's common
        ''' namespace. This differs from the dotaz envelopes, which must override Zprava explicitly.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
