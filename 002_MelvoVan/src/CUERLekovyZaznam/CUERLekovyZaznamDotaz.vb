' These classes map a query message and its parts to XML through XmlSerializer, with every type
' placed in one shared XML namespace. Envelope types hold a message header and a document block.
' The header types derive from one base class, and the identity type admits two subtypes through
' XmlInclude, so the serializer writes the runtime type as an xsi:type attribute. Each property
' setter stores its value and then raises PropertyChanged, so bound views see every assignment,
' including those XmlSerializer makes while reading a document. Element order on the wire comes
' from the Order arguments, not from the order of declaration.
Imports System.Xml.Serialization

Namespace CUERLekovyZaznam

''' <summary>
''' Adds a patient block to the inherited query document. XmlSerializer writes base-class members
''' before derived ones, so Pacient follows whatever elements the base contributes, and Order 0
''' counts only within this class.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class NacistLekovyZaznamDotazDokladLekar
    Inherits NacistLekovyZaznamDotazDoklad

    Private pacientField As lz_pacient_dotaz_type

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Pacient() As lz_pacient_dotaz_type
        Get
            Return Me.pacientField
        End Get
        Set(ByVal value As lz_pacient_dotaz_type)
            Me.pacientField = value
            ' RaisePropertyChanged is not declared in this class, so the call resolves to the
            ' inherited member; the event is raised after the field is stored, so handlers that
            ' read Pacient see the new value.
            Me.RaisePropertyChanged("Pacient")
        End Set
    End Property
End Class

''' <summary>
''' Wraps the patient's identity in its own element so the query carries an lz_pacient_dotaz_type
''' node around a Totoznost node rather than the identity fields directly.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class lz_pacient_dotaz_type
    Implements System.ComponentModel.INotifyPropertyChanged

    Private totoznostField As totoznost_type

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Totoznost() As totoznost_type
        Get
            Return Me.totoznostField
        End Get
        Set(ByVal value As totoznost_type)
            Me.totoznostField = value
            ' Raised on every assignment, even when the same object is set again, because the
            ' setter never compares old and new values.
            Me.RaisePropertyChanged("Totoznost")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent does nothing when no handler is attached, so objects built by the serializer
        ' with no listeners raise no error here.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' The two XmlInclude lines let a TotoznostRCType or TotoznostKodType instance stand wherever
''' totoznost_type is declared. Without them, serializing such an instance fails with an
''' InvalidOperationException about an unexpected type, and reading a document that uses xsi:type
''' for them fails as well.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(TotoznostRCType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(TotoznostKodType))> _
Public Class totoznost_type
    Implements System.ComponentModel.INotifyPropertyChanged

    Private jmenoField As jmeno_osoby_type

    ''' <summary>
    ''' Date is a value type and can never be Nothing, so this field alone cannot signal that the
    ''' birth date is absent; datumNarozeniFieldSpecified carries that.
    ''' </summary>
    Private datumNarozeniField As Date

    ''' <summary>
    ''' While this flag is False, XmlSerializer leaves out the DatumNarozeni element entirely. When
    ''' it reads a document containing that element, it sets the flag to True, so a caller must set
    ''' it to True together with the date or the date is never sent.
    ''' </summary>
    Private datumNarozeniFieldSpecified As Boolean

    Private adresaField As adresa_type

    Private druhDokladuField As String

    Private cisloDokladuField As String

    Private rOBField As rob_ztotozneni

    Private rOBFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Jmeno() As jmeno_osoby_type
        Get
            Return Me.jmenoField
        End Get
        Set(ByVal value As jmeno_osoby_type)
            Me.jmenoField = value
            Me.RaisePropertyChanged("Jmeno")
        End Set
    End Property

    ''' <summary>
    ''' DataType "date" writes only the calendar part, so a value of 7 March 1985 14:30 goes out as
    ''' 1985-03-07 and the time is lost on a round trip.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)> _
    Public Property DatumNarozeni() As Date
        Get
            Return Me.datumNarozeniField
        End Get
        Set(ByVal value As Date)
            Me.datumNarozeniField = value
            Me.RaisePropertyChanged("DatumNarozeni")
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML. XmlSerializer pairs it with DatumNarozeni purely by
    ''' the member name plus the "Specified" suffix, so renaming either property breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DatumNarozeniSpecified() As Boolean
        Get
            Return Me.datumNarozeniFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.datumNarozeniFieldSpecified = value
            Me.RaisePropertyChanged("DatumNarozeniSpecified")
        End Set
    End Property

    ''' <summary>
    ''' Adresa, DruhDokladu and CisloDokladu have no Specified flags; being reference types, they
    ''' are omitted from the output when left as Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property Adresa() As adresa_type
        Get
            Return Me.adresaField
        End Get
        Set(ByVal value As adresa_type)
            Me.adresaField = value
            Me.RaisePropertyChanged("Adresa")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property DruhDokladu() As String
        Get
            Return Me.druhDokladuField
        End Get
        Set(ByVal value As String)
            Me.druhDokladuField = value
            Me.RaisePropertyChanged("DruhDokladu")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property CisloDokladu() As String
        Get
            Return Me.cisloDokladuField
        End Get
        Set(ByVal value As String)
            Me.cisloDokladuField = value
            Me.RaisePropertyChanged("CisloDokladu")
        End Set
    End Property

    ''' <summary>
    ''' ROB is written last in the identity block (Order 5) and only when ROBSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property ROB() As rob_ztotozneni
        Get
            Return Me.rOBField
        End Get
        Set(ByVal value As rob_ztotozneni)
            Me.rOBField = value
            Me.RaisePropertyChanged("ROB")
        End Set
    End Property

    ''' <summary>
    ''' Controls whether the ROB element is written, on the same name pattern as
    ''' DatumNarozeniSpecified; its field starts False, so ROB stays out until a caller sets it.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ROBSpecified() As Boolean
        Get
            Return Me.rOBFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rOBFieldSpecified = value
            Me.RaisePropertyChanged("ROBSpecified")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' A person's name written as surname first (Prijmeni, Order 0) and given names second (Jmena,
''' Order 1); each string is omitted when Nothing.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class jmeno_osoby_type
    Implements System.ComponentModel.INotifyPropertyChanged

    Private prijmeniField As String

    Private jmenaField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Prijmeni() As String
        Get
            Return Me.prijmeniField
        End Get
        Set(ByVal value As String)
            Me.prijmeniField = value
            Me.RaisePropertyChanged("Prijmeni")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Jmena() As String
        Get
            Return Me.jmenaField
        End Get
        Set(ByVal value As String)
            Me.jmenaField = value
            Me.RaisePropertyChanged("Jmena")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Response envelope whose only element is a header typed as zprava_odpoved_type, so the base
''' fields and the three response fields are all available on it.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class zprava_bez_odpoved_type
    Implements System.ComponentModel.INotifyPropertyChanged

    Private zpravaField As zprava_odpoved_type

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Zprava() As zprava_odpoved_type
        Get
            Return Me.zpravaField
        End Get
        Set(ByVal value As zprava_odpoved_type)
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
''' Extends the common header with response data. With the base written first, the element sequence
''' is ID_Zpravy, Verze, Odeslano, then Aplikace, ID_Podani, Prijato.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class zprava_odpoved_type
    Inherits zprava_type

    Private aplikaceField As String

    Private iD_PodaniField As String

    Private prijatoField As Date

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Aplikace() As String
        Get
            Return Me.aplikaceField
        End Get
        Set(ByVal value As String)
            Me.aplikaceField = value
            Me.RaisePropertyChanged("Aplikace")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ID_Podani() As String
        Get
            Return Me.iD_PodaniField
        End Get
        Set(ByVal value As String)
            Me.iD_PodaniField = value
            Me.RaisePropertyChanged("ID_Podani")
        End Set
    End Property

    ''' <summary>
    ''' Without a DataType argument the value is written as a full dateTime including the time. With
    ''' no Specified flag the element is always written, so an unset value goes out as
    ''' DateTime.MinValue.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property Prijato() As Date
        Get
            Return Me.prijatoField
        End Get
        Set(ByVal value As Date)
            Me.prijatoField = value
            Me.RaisePropertyChanged("Prijato")
        End Set
    End Property
End Class

''' <summary>
''' Shared header base. The XmlInclude lines let a property declared as zprava_type hold either
''' subclass, which is then marked with xsi:type in the output.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(zprava_odpoved_type)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(zprava_dotaz_type))> _
Public Class zprava_type
    Implements System.ComponentModel.INotifyPropertyChanged

    Private iD_ZpravyField As String

    Private verzeField As String

    Private odeslanoField As Date

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property ID_Zpravy() As String
        Get
            Return Me.iD_ZpravyField
        End Get
        Set(ByVal value As String)
            Me.iD_ZpravyField = value
            Me.RaisePropertyChanged("ID_Zpravy")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Verze() As String
        Get
            Return Me.verzeField
        End Get
        Set(ByVal value As String)
            Me.verzeField = value
            Me.RaisePropertyChanged("Verze")
        End Set
    End Property

    ''' <summary>
    ''' Odeslano has no Specified flag, so it is always written; an unset value appears as
    ''' 0001-01-01T00:00:00.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property Odeslano() As Date
        Get
            Return Me.odeslanoField
        End Get
        Set(ByVal value As Date)
            Me.odeslanoField = value
            Me.RaisePropertyChanged("Odeslano")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Declared Protected so the setters in zprava_odpoved_type and zprava_dotaz_type can reuse it;
    ''' those subclasses declare no event of their own and raise this one.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Query-side header that adds one element, SW_Klienta, written after the three base elements.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class zprava_dotaz_type
    Inherits zprava_type

    Private sW_KlientaField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property SW_Klienta() As String
        Get
            Return Me.sW_KlientaField
        End Get
        Set(ByVal value As String)
            Me.sW_KlientaField = value
            Me.RaisePropertyChanged("SW_Klienta")
        End Set
    End Property

End Class

''' <summary>
''' Wraps the identification of the accessing party in a single Pristupujici element.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class pristupujici_doklad_dotaz_type
    Implements System.ComponentModel.INotifyPropertyChanged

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
''' Identifies the party making the request by user (Order 0) followed by workplace (Order 1); both
''' are plain strings omitted when Nothing.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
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

''' <summary>
''' Query envelope. Its Order values put the Doklad block ahead of the Zprava header in the XML, so
''' swapping them would change the element sequence the receiver sees.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")> _
Public Class zprava_bez_dotaz_type
    Implements System.ComponentModel.INotifyPropertyChanged

    Private dokladField As pristupujici_doklad_dotaz_type

    Private zpravaField As zprava_dotaz_type

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Doklad() As pristupujici_doklad_dotaz_type
        Get
            Return Me.dokladField
        End Get
        Set(ByVal value As pristupujici_doklad_dotaz_type)
            Me.dokladField = value
            Me.RaisePropertyChanged("Doklad")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Zprava() As zprava_dotaz_type
        Get
            Return Me.zpravaField
        End Get
        Set(ByVal value As zprava_dotaz_type)
            ' Typed as zprava_dotaz_type rather than the base, so only the query header, with its
            ' SW_Klienta element, can be assigned here.
            Me.zpravaField = value
            Me.RaisePropertyChanged("Zprava")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
