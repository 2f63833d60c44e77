' Holds the typed object graph for an XML response that reads a medication record, shaped for
' System.Xml.Serialization.XmlSerializer in the erp namespace declared on every class.
' NacistLekovyZaznamOdpoved is the root: it wraps a NacistLekovyZaznamOdpovedDoklad plus a
' message, and the Doklad in turn holds the patient identity and arrays of prescribers,
' dispensers, prescriptions, dispensations and duplicate groups. The nested person and provider
' classes are shared by the prescriber and dispenser entries. Every class keeps state in private
' backing fields, and each property setter stores the value before raising PropertyChanged, so the
' objects can be bound to a UI as well as round-tripped through XML. The Order values on the
' attributes fix the element sequence, and the serializer expects that same sequence when it
' reads.
Imports MelvoVan.CUERLekovyZaznam
Namespace CUERLekovyZaznam
''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class lz_nacteni_predepsany_lp_erp_type
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backing fields carry no logic; the XML element names and their order come only from the
    ''' attributes on the matching properties further down.
    ''' </summary>
    Private iD_LP_PredpisField As String

    Private kodPredepisujicihoField As String

    ''' <summary>
    ''' Date has no null, so this field always holds a value; an instance created empty holds
    ''' Date.MinValue until it is assigned or filled by deserialization.
    ''' </summary>
    Private datumVystaveniField As Date

    ''' <summary>
    ''' Integer with no Specified partner, so the serializer always writes this element, and it
    ''' writes 0 when nothing was assigned.
    ''' </summary>
    Private mnozstviField As Integer

    Private navodField As String

    ''' <summary>
    ''' On its own this value cannot say whether the element was present; the flag below records
    ''' that.
    ''' </summary>
    Private opakovaniField As Integer

    ''' <summary>
    ''' XmlSerializer pairs this with Opakovani by the Specified naming pattern. When it is False,
    ''' the Opakovani element is left out on write. On read, the flag becomes True only when the
    ''' element was present, so an absent element and a value of 0 can be told apart.
    ''' </summary>
    Private opakovaniFieldSpecified As Boolean

    ''' <summary>
    ''' HVLPReg and HVLPNereg share the type hvlp_type and differ only by element name and position
    ''' (Order 6 and 7), so which slot is filled is the only thing that distinguishes them.
    ''' </summary>
    Private hVLPRegField As hvlp_type

    Private hVLPNeregField As hvlp_type

    Private iPLPField As iplp_predpis_type

    Private iNNField As inn_predpis_type

    ''' <summary>
    ''' Works like opakovaniField: the Boolean value is written only when modryPruhFieldSpecified is
    ''' True, so False and absent remain distinct.
    ''' </summary>
    Private modryPruhField As Boolean

    Private modryPruhFieldSpecified As Boolean

    ''' <summary>
    ''' Each class declares its own event and its own raiser, because the classes share no base
    ''' type.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property ID_LP_Predpis() As String
        Get
            Return Me.iD_LP_PredpisField
        End Get
        Set
            ' The field is assigned before the notification is raised, so handlers that read the
            ' property already see the new value. The event fires on every assignment, even when
            ' the value has not changed.
            Me.iD_LP_PredpisField = value
            Me.RaisePropertyChanged("ID_LP_Predpis")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property KodPredepisujiciho() As String
        Get
            Return Me.kodPredepisujicihoField
        End Get
        Set
            Me.kodPredepisujicihoField = value
            Me.RaisePropertyChanged("KodPredepisujiciho")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>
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
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property Mnozstvi() As Integer
        Get
            Return Me.mnozstviField
        End Get
        Set
            Me.mnozstviField = value
            Me.RaisePropertyChanged("Mnozstvi")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
    Public Property Navod() As String
        Get
            Return Me.navodField
        End Get
        Set
            Me.navodField = value
            Me.RaisePropertyChanged("Navod")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>
    Public Property Opakovani() As Integer
        Get
            Return Me.opakovaniField
        End Get
        Set
            ' Assigning Opakovani does not set OpakovaniSpecified, so a caller who builds this
            ' object by hand must also set the flag to True, or the value is dropped on write.
            Me.opakovaniField = value
            Me.RaisePropertyChanged("Opakovani")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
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
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>
    Public Property HVLPReg() As hvlp_type
        Get
            Return Me.hVLPRegField
        End Get
        Set
            Me.hVLPRegField = value
            Me.RaisePropertyChanged("HVLPReg")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>
    Public Property HVLPNereg() As hvlp_type
        Get
            Return Me.hVLPNeregField
        End Get
        Set
            Me.hVLPNeregField = value
            Me.RaisePropertyChanged("HVLPNereg")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>
    Public Property IPLP() As iplp_predpis_type
        Get
            Return Me.iPLPField
        End Get
        Set
            Me.iPLPField = value
            Me.RaisePropertyChanged("IPLP")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>
    Public Property INN() As inn_predpis_type
        Get
            Return Me.iNNField
        End Get
        Set
            Me.iNNField = value
            Me.RaisePropertyChanged("INN")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ModryPruhSpecified() As Boolean
        Get
            Return Me.modryPruhFieldSpecified
        End Get
        Set
            Me.modryPruhFieldSpecified = value
            Me.RaisePropertyChanged("ModryPruhSpecified")
        End Set
    End Property

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters are cheap without
    ''' subscribers. Being Protected, it lets derived classes raise notifications for extra
    ''' properties under the same event.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class lz_nacteni_vydavajici_type
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Both members are reference types left as Nothing by default. A Nothing member is omitted
    ''' from the output, and it stays Nothing after a read when its element is missing.
    ''' </summary>
    Private lekarnikField As identifikovana_osoba_type

    ''' <summary>
    ''' The same provider type is used by the prescriber class, so a change to
    ''' lz_identifikovany_poskytovatel_type affects both lists.
    ''' </summary>
    Private pZSField As lz_identifikovany_poskytovatel_type

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Lekarnik() As identifikovana_osoba_type
        Get
            Return Me.lekarnikField
        End Get
        Set
            Me.lekarnikField = value
            Me.RaisePropertyChanged("Lekarnik")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property PZS() As lz_identifikovany_poskytovatel_type
        Get
            Return Me.pZSField
        End Get
        Set
            Me.pZSField = value
            Me.RaisePropertyChanged("PZS")
        End Set
    End Property

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class identifikovana_osoba_type
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared by both the dispenser (Lekarnik) and prescriber (Lekar) entries, so a person is
    ''' always a code plus a structured name.
    ''' </summary>
    Private kodField As String

    Private jmenoField As jmeno_osoby_type

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Kod() As String
        Get
            Return Me.kodField
        End Get
        Set
            Me.kodField = value
            Me.RaisePropertyChanged("Kod")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property Jmeno() As jmeno_osoby_type
        Get
            Return Me.jmenoField
        End Get
        Set
            Me.jmenoField = value
            Me.RaisePropertyChanged("Jmeno")
        End Set
    End Property

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class lz_identifikovany_poskytovatel_type
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The name and phone are plain strings with no format checks here; whatever text the response
    ''' carries is stored as is.
    ''' </summary>
    Private nazevField As String

    Private telefonField As String

    Private adresaField As adresa_type

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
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
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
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
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property Adresa() As adresa_type
        Get
            Return Me.adresaField
        End Get
        Set
            Me.adresaField = value
            Me.RaisePropertyChanged("Adresa")
        End Set
    End Property

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class lz_nacteni_predepisujici_type
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' ICZ and ICP are kept as strings, so leading zeros or non-digit characters in the XML survive
    ''' a round trip unchanged.
    ''' </summary>
    Private lekarField As identifikovana_osoba_type

    Private iCZField As String

    Private iCPField As String

    Private pZSField As lz_identifikovany_poskytovatel_type

    ''' <summary>
    ''' This telephone belongs to the prescriber entry itself and is separate from the Telefon on
    ''' its nested PZS provider; the two can differ or be absent independently.
    ''' </summary>
    Private telefonField As String

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Lekar() As identifikovana_osoba_type
        Get
            Return Me.lekarField
        End Get
        Set
            Me.lekarField = value
            Me.RaisePropertyChanged("Lekar")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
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
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property ICP() As String
        Get
            Return Me.iCPField
        End Get
        Set
            Me.iCPField = value
            Me.RaisePropertyChanged("ICP")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property PZS() As lz_identifikovany_poskytovatel_type
        Get
            Return Me.pZSField
        End Get
        Set
            Me.pZSField = value
            Me.RaisePropertyChanged("PZS")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
    Public Property Telefon() As String
        Get
            Return Me.telefonField
        End Get
        Set
            Me.telefonField = value
            Me.RaisePropertyChanged("Telefon")
        End Set
    End Property

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class lz_totoznost_type
Implements System.ComponentModel.INotifyPropertyChanged

    Private jmenoField As jmeno_osoby_type

    ''' <summary>
    ''' Same xs:date handling as DatumVystaveni, except that this date is optional:
    ''' datumNarozeniFieldSpecified decides whether it is written and records whether it was read.
    ''' </summary>
    Private datumNarozeniField As Date

    Private datumNarozeniFieldSpecified As Boolean

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Jmeno() As jmeno_osoby_type
        Get
            Return Me.jmenoField
        End Get
        Set
            Me.jmenoField = value
            Me.RaisePropertyChanged("Jmeno")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
    Public Property DatumNarozeni() As Date
        Get
            Return Me.datumNarozeniField
        End Get
        Set
            Me.datumNarozeniField = value
            Me.RaisePropertyChanged("DatumNarozeni")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DatumNarozeniSpecified() As Boolean
        Get
            Return Me.datumNarozeniFieldSpecified
        End Get
        Set
            Me.datumNarozeniFieldSpecified = value
            Me.RaisePropertyChanged("DatumNarozeniSpecified")
        End Set
    End Property

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class NacistLekovyZaznamOdpovedDoklad
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Order 0 makes Pacient the first child of Doklad, ahead of the five list wrappers.
    ''' </summary>
    Private pacientField As lz_totoznost_type

    ''' <summary>
    ''' Arrays stay Nothing when their wrapper element is missing from the input. Consumers should
    ''' test for Nothing before looping, because an absent list is not turned into an empty array.
    ''' </summary>
    Private predepisujiciSeznamField() As lz_nacteni_predepisujici_type

    Private vydavajiciSeznamField() As lz_nacteni_vydavajici_type

    Private predpisSeznamField() As lz_nacteni_predepsany_lp_erp_type

    Private vydejSeznamField() As lz_nacteni_vydany_lp_erp_type

    ''' <summary>
    ''' A jagged array: each outer entry is one group of duplicate items, and each inner array lists
    ''' that group's entries.
    ''' </summary>
    Private duplicitaSeznamField()() As lz_nacteni_duplicita_idlp_type

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Pacient() As lz_totoznost_type
        Get
            Return Me.pacientField
        End Get
        Set
            Me.pacientField = value
            Me.RaisePropertyChanged("Pacient")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=1),
     System.Xml.Serialization.XmlArrayItemAttribute("Predepisujici", IsNullable:=False)>
    Public Property PredepisujiciSeznam() As lz_nacteni_predepisujici_type()
        Get
            Return Me.predepisujiciSeznamField
        End Get
        Set
            Me.predepisujiciSeznamField = value
            Me.RaisePropertyChanged("PredepisujiciSeznam")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=2),
     System.Xml.Serialization.XmlArrayItemAttribute("Vydavajici", IsNullable:=False)>
    Public Property VydavajiciSeznam() As lz_nacteni_vydavajici_type()
        Get
            Return Me.vydavajiciSeznamField
        End Get
        Set
            Me.vydavajiciSeznamField = value
            Me.RaisePropertyChanged("VydavajiciSeznam")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=3),
     System.Xml.Serialization.XmlArrayItemAttribute("Predpis", IsNullable:=False)>
    Public Property PredpisSeznam() As lz_nacteni_predepsany_lp_erp_type()
        Get
            Return Me.predpisSeznamField
        End Get
        Set
            Me.predpisSeznamField = value
            Me.RaisePropertyChanged("PredpisSeznam")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=4),
     System.Xml.Serialization.XmlArrayItemAttribute("Vydej", IsNullable:=False)>
    Public Property VydejSeznam() As lz_nacteni_vydany_lp_erp_type()
        Get
            Return Me.vydejSeznamField
        End Get
        Set
            Me.vydejSeznamField = value
            Me.RaisePropertyChanged("VydejSeznam")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=5),
     System.Xml.Serialization.XmlArrayItemAttribute("Duplicita", IsNullable:=False),
     System.Xml.Serialization.XmlArrayItemAttribute("ID_LP", IsNullable:=False, NestingLevel:=1)>
    Public Property DuplicitaSeznam() As lz_nacteni_duplicita_idlp_type()()
        Get
            Return Me.duplicitaSeznamField
        End Get
        Set
            ' Replacing the outer array raises a single notification for the whole property; edits
            ' made inside the existing arrays raise none.
            Me.duplicitaSeznamField = value
            Me.RaisePropertyChanged("DuplicitaSeznam")
        End Set
    End Property

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>
Public Class NacistLekovyZaznamOdpoved
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The root pairs the record content with a separate message part; either can be Nothing after
    ''' a read when its element is absent.
    ''' </summary>
    Private dokladField As NacistLekovyZaznamOdpovedDoklad

    ''' <summary>
    ''' Zprava comes after Doklad by Order, so the response document must list it second for
    ''' deserialization to follow the expected sequence.
    ''' </summary>
    Private zpravaField As zprava_odpoved_type

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Doklad() As NacistLekovyZaznamOdpovedDoklad
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
            Me.RaisePropertyChanged("Doklad")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property Zprava() As zprava_odpoved_type
        Get
            Return Me.zpravaField
        End Get
        Set
            Me.zpravaField = value
            Me.RaisePropertyChanged("Zprava")
        End Set
    End Property

    ''' <summary>
    ''' Same raiser as in the other classes; subscribers attached to the root are told only about
    ''' Doklad or Zprava being replaced, not about changes inside the nested objects.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
