Option Strict Off
Option Explicit On

Namespace CUERLekovyZaznam
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
Public Class slozka_iplp_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private mnozstviField As Decimal
    
    Private jednotkaField As jednotka
    
    Private nazevField As String
    
    Private hrazenoZPField As Decimal
    
    Private hrazenoZPFieldSpecified As Boolean
    
    Private surovinaField As String
    
    Private hVLPRegField As String
    
    Private sarzeField As String
    
    Private eANField As String
    
    Private serioveCisloField As String
    
    Private mnozstviKonopiZPField As Decimal
    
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
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201912")>  _
Public Class iplp_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private kodVZPField As String
    
    Private postupPripravyField As String
    
    Private nazevField As String
    
    Private cestaPodaniField As String
    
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
    
    <System.Xml.Serialization.XmlElementAttribute("Slozka", Order:=4)>  _
    Public Property Slozka() As slozka_iplp_type()
        Get
            Return Me.slozkaField
        End Get
        Set
            Me.slozkaField = value
            Me.RaisePropertyChanged("Slozka")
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
Public Class lz_nacteni_vydany_lp_erp_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private iD_LP_VydejField As String
    
    Private iD_LP_PredpisField As String
    
    Private kodVydavajicihoField As String
    
    Private datumVydejeField As Date
    
    Private mnozstviField As Decimal
    
    Private navodField As String
    
    Private exspiraceField As Date
    
    Private exspiraceFieldSpecified As Boolean
    
    Private sarzeField As String
    
    Private serioveCisloField As String
    
    Private poznField As String
    
    Private hVLPRegField As hvlp_type
    
    Private hVLPNeregField As hvlp_type
    
    Private iPLPField As iplp_type
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property ID_LP_Vydej() As String
        Get
            Return Me.iD_LP_VydejField
        End Get
        Set
            Me.iD_LP_VydejField = value
            Me.RaisePropertyChanged("ID_LP_Vydej")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ID_LP_Predpis() As String
        Get
            Return Me.iD_LP_PredpisField
        End Get
        Set
            Me.iD_LP_PredpisField = value
            Me.RaisePropertyChanged("ID_LP_Predpis")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property KodVydavajiciho() As String
        Get
            Return Me.kodVydavajicihoField
        End Get
        Set
            Me.kodVydavajicihoField = value
            Me.RaisePropertyChanged("KodVydavajiciho")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
    Public Property DatumVydeje() As Date
        Get
            Return Me.datumVydejeField
        End Get
        Set
            Me.datumVydejeField = value
            Me.RaisePropertyChanged("DatumVydeje")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Mnozstvi() As Decimal
        Get
            Return Me.mnozstviField
        End Get
        Set
            Me.mnozstviField = value
            Me.RaisePropertyChanged("Mnozstvi")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Navod() As String
        Get
            Return Me.navodField
        End Get
        Set
            Me.navodField = value
            Me.RaisePropertyChanged("Navod")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
    Public Property Exspirace() As Date
        Get
            Return Me.exspiraceField
        End Get
        Set
            Me.exspiraceField = value
            Me.RaisePropertyChanged("Exspirace")
        End Set
    End Property
    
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Sarze() As String
        Get
            Return Me.sarzeField
        End Get
        Set
            Me.sarzeField = value
            Me.RaisePropertyChanged("Sarze")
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
    Public Property Pozn() As String
        Get
            Return Me.poznField
        End Get
        Set
            Me.poznField = value
            Me.RaisePropertyChanged("Pozn")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property HVLPReg() As hvlp_type
        Get
            Return Me.hVLPRegField
        End Get
        Set
            Me.hVLPRegField = value
            Me.RaisePropertyChanged("HVLPReg")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property HVLPNereg() As hvlp_type
        Get
            Return Me.hVLPNeregField
        End Get
        Set
            Me.hVLPNeregField = value
            Me.RaisePropertyChanged("HVLPNereg")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property IPLP() As iplp_type
        Get
            Return Me.iPLPField
        End Get
        Set
            Me.iPLPField = value
            Me.RaisePropertyChanged("IPLP")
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
Public Class hvlp_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private kodField As String
    
    Private aTCField As String
    
    Private nazevField As String
    
    Private formaField As String
    
    Private silaField As String
    
    Private cestaPodaniField As String
    
    Private baleniField As String
    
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
    Public Property ATC() As String
        Get
            Return Me.aTCField
        End Get
        Set
            Me.aTCField = value
            Me.RaisePropertyChanged("ATC")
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
    Public Property Forma() As String
        Get
            Return Me.formaField
        End Get
        Set
            Me.formaField = value
            Me.RaisePropertyChanged("Forma")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Sila() As String
        Get
            Return Me.silaField
        End Get
        Set
            Me.silaField = value
            Me.RaisePropertyChanged("Sila")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property CestaPodani() As String
        Get
            Return Me.cestaPodaniField
        End Get
        Set
            Me.cestaPodaniField = value
            Me.RaisePropertyChanged("CestaPodani")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property Baleni() As String
        Get
            Return Me.baleniField
        End Get
        Set
            Me.baleniField = value
            Me.RaisePropertyChanged("Baleni")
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
Public Class inn_predpis_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private nazevField As String
    
    Private formaField As String
    
    Private silaField As String
    
    Private cestaPodaniField As String
    
    Private baleniField As String
    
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
    Public Property Forma() As String
        Get
            Return Me.formaField
        End Get
        Set
            Me.formaField = value
            Me.RaisePropertyChanged("Forma")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Sila() As String
        Get
            Return Me.silaField
        End Get
        Set
            Me.silaField = value
            Me.RaisePropertyChanged("Sila")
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Baleni() As String
        Get
            Return Me.baleniField
        End Get
        Set
            Me.baleniField = value
            Me.RaisePropertyChanged("Baleni")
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
Public Class slozka_iplp_predpis_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private mnozstviField As Decimal
    
    Private jednotkaField As jednotka
    
    Private nazevField As String
    
    Private surovinaField As String
    
    Private hVLPRegField As String
    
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
    Public Property Surovina() As String
        Get
            Return Me.surovinaField
        End Get
        Set
            Me.surovinaField = value
            Me.RaisePropertyChanged("Surovina")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property HVLPReg() As String
        Get
            Return Me.hVLPRegField
        End Get
        Set
            Me.hVLPRegField = value
            Me.RaisePropertyChanged("HVLPReg")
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
Public Class iplp_predpis_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private postupPripravyField As String
    
    Private nazevField As String
    
    Private cestaPodaniField As String
    
    Private formaField As String
    
    Private slozkaField() As slozka_iplp_predpis_type
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PostupPripravy() As String
        Get
            Return Me.postupPripravyField
        End Get
        Set
            Me.postupPripravyField = value
            Me.RaisePropertyChanged("PostupPripravy")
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
    Public Property CestaPodani() As String
        Get
            Return Me.cestaPodaniField
        End Get
        Set
            Me.cestaPodaniField = value
            Me.RaisePropertyChanged("CestaPodani")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Forma() As String
        Get
            Return Me.formaField
        End Get
        Set
            Me.formaField = value
            Me.RaisePropertyChanged("Forma")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("Slozka", Order:=4)>  _
    Public Property Slozka() As slozka_iplp_predpis_type()
        Get
            Return Me.slozkaField
        End Get
        Set
            Me.slozkaField = value
            Me.RaisePropertyChanged("Slozka")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
