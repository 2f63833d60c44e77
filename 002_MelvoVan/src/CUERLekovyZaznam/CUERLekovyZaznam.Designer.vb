Imports System.Xml.Serialization

Namespace CUERLekovyZaznam

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class HvlpPoznamka
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private kodField As String

        Private nazevField As String

        Private poznamkyField() As Poznamka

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
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Order:=2),  _
         System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Poznamky() As Poznamka()
            Get
                Return Me.poznamkyField
            End Get
            Set
                Me.poznamkyField = value
                Me.RaisePropertyChanged("Poznamky")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class ZjistitPoznamkyHvlpOdpovedDoklad
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private hvlpPoznamkaField As HvlpPoznamka

        Private chybaField As Chyba

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property HvlpPoznamka() As HvlpPoznamka
            Get
                Return Me.hvlpPoznamkaField
            End Get
            Set
                Me.hvlpPoznamkaField = value
                Me.RaisePropertyChanged("HvlpPoznamka")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Chyba() As Chyba
            Get
                Return Me.chybaField
            End Get
            Set
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class ZjistitPoznamkyHvlpOdpoved
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private dokladField As ZjistitPoznamkyHvlpOdpovedDoklad

        Private zpravaField As zprava_odpoved_type

        Private chybaField() As chyba_type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As ZjistitPoznamkyHvlpOdpovedDoklad
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zprava() As zprava_odpoved_type
            Get
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("Chyba", Order:=2)>  _
        Public Property Chyba() As chyba_type()
            Get
                Return Me.chybaField
            End Get
            Set
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class identifikace_pristupujiciho_bez_praccoviste_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private uzivatelField As String

        Private pracovisteField As String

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

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class ZjistitPoznamkyHvlpDotaz
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private kodHvlpField As String

        Private prijemceField As Prijemce

        Private pristupujiciField As identifikace_pristupujiciho_bez_praccoviste_type

        Private zpravaField As zprava_dotaz_type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property KodHvlp() As String
            Get
                Return Me.kodHvlpField
            End Get
            Set
                Me.kodHvlpField = value
                Me.RaisePropertyChanged("KodHvlp")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Prijemce() As Prijemce
            Get
                Return Me.prijemceField
            End Get
            Set
                Me.prijemceField = value
                Me.RaisePropertyChanged("Prijemce")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_bez_praccoviste_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_zkraceny_vlp_type))>  _
    Partial Public Class nacteni_zkraceny_lp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private mnozstviField As Decimal

        Private nazevField As String

        Private kodField As String

        Private navodField As String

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

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Navod() As String
            Get
                Return Me.navodField
            End Get
            Set
                Me.navodField = value
                Me.RaisePropertyChanged("Navod")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class nacteni_zkraceny_vlp_type
        Inherits nacteni_zkraceny_lp_type

        Private poradoveCisloVydejeField As Integer

        Private poradoveCisloVydejeFieldSpecified As Boolean

        Private idLpErpField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PoradoveCisloVydeje() As Integer
            Get
                Return Me.poradoveCisloVydejeField
            End Get
            Set
                Me.poradoveCisloVydejeField = value
                Me.RaisePropertyChanged("PoradoveCisloVydeje")
            End Set
        End Property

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

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IdLpErp() As String
            Get
                Return Me.idLpErpField
            End Get
            Set
                Me.idLpErpField = value
                Me.RaisePropertyChanged("IdLpErp")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class dpl_nacteni_vydavajici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private lekarnikField As jmeno_osoby_type

        Private telefonField As String

        Private pZSField As dpl_poskytovatel_type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Lekarnik() As jmeno_osoby_type
            Get
                Return Me.lekarnikField
            End Get
            Set
                Me.lekarnikField = value
                Me.RaisePropertyChanged("Lekarnik")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PZS() As dpl_poskytovatel_type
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
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
    Partial Public Class dpl_poskytovatel_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private nazevField As String

        Private adresaField As adresa_type

        Private adresaTextemField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AdresaTextem() As String
            Get
                Return Me.adresaTextemField
            End Get
            Set
                Me.adresaTextemField = value
                Me.RaisePropertyChanged("AdresaTextem")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
