Option Strict On
Option Explicit On


Namespace DpnVratDetailPripadu
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PrilohaZadostiType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private druhPrilohyField As DruhPrilohyType
        
        Private nazevField As String
        
        Private souborField As PrilohaZadostiTypeSoubor
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DruhPrilohy() As DruhPrilohyType
            Get
                Return Me.druhPrilohyField
            End Get
            Set
                Me.druhPrilohyField = value
                Me.RaisePropertyChanged("DruhPrilohy")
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
        Public Property Soubor() As PrilohaZadostiTypeSoubor
            Get
                Return Me.souborField
            End Get
            Set
                Me.souborField = value
                Me.RaisePropertyChanged("Soubor")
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PrilohaZadostiTypeSoubor
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private mimeTypField As String
        
        Private nazevSouboruField As String
        
        Private velikostSouboruField As String
        
        Private valueField() As Byte
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property mimeTyp() As String
            Get
                Return Me.mimeTypField
            End Get
            Set
                Me.mimeTypField = value
                Me.RaisePropertyChanged("mimeTyp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property nazevSouboru() As String
            Get
                Return Me.nazevSouboruField
            End Get
            Set
                Me.nazevSouboruField = value
                Me.RaisePropertyChanged("nazevSouboru")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="nonNegativeInteger")>  _
        Public Property velikostSouboru() As String
            Get
                Return Me.velikostSouboruField
            End Get
            Set
                Me.velikostSouboruField = value
                Me.RaisePropertyChanged("velikostSouboru")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute(DataType:="base64Binary")>  _
        Public Property Value() As Byte()
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
                Me.RaisePropertyChanged("Value")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZmenaHospitalizaceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private hospitalizaceOdField As Date
        
        Private hospitalizaceDoField As Date
        
        Private hospitalizaceDoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property HospitalizaceOd() As Date
            Get
                Return Me.hospitalizaceOdField
            End Get
            Set
                Me.hospitalizaceOdField = value
                Me.RaisePropertyChanged("HospitalizaceOd")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property HospitalizaceDo() As Date
            Get
                Return Me.hospitalizaceDoField
            End Get
            Set
                Me.hospitalizaceDoField = value
                Me.RaisePropertyChanged("HospitalizaceDo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HospitalizaceDoSpecified() As Boolean
            Get
                Return Me.hospitalizaceDoFieldSpecified
            End Get
            Set
                Me.hospitalizaceDoFieldSpecified = value
                Me.RaisePropertyChanged("HospitalizaceDoSpecified")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZmenaVychazekType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datumVychazkyOdField As Date
        
        Private datumVychazkyOdFieldSpecified As Boolean
        
        Private datumVychazkyDoField As Date
        
        Private datumVychazkyDoFieldSpecified As Boolean
        
        Private intervalVychazekField() As IntervalVychazekType
        
        Private povoleniVychazekField As PriznakType
        
        Private zruseniVychazekField As PriznakType
        
        Private individualniVychazkyField As PriznakType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumVychazkyOd() As Date
            Get
                Return Me.datumVychazkyOdField
            End Get
            Set
                Me.datumVychazkyOdField = value
                Me.RaisePropertyChanged("DatumVychazkyOd")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVychazkyOdSpecified() As Boolean
            Get
                Return Me.datumVychazkyOdFieldSpecified
            End Get
            Set
                Me.datumVychazkyOdFieldSpecified = value
                Me.RaisePropertyChanged("DatumVychazkyOdSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumVychazkyDo() As Date
            Get
                Return Me.datumVychazkyDoField
            End Get
            Set
                Me.datumVychazkyDoField = value
                Me.RaisePropertyChanged("DatumVychazkyDo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVychazkyDoSpecified() As Boolean
            Get
                Return Me.datumVychazkyDoFieldSpecified
            End Get
            Set
                Me.datumVychazkyDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumVychazkyDoSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("IntervalVychazek", Order:=2)>  _
        Public Property IntervalVychazek() As IntervalVychazekType()
            Get
                Return Me.intervalVychazekField
            End Get
            Set
                Me.intervalVychazekField = value
                Me.RaisePropertyChanged("IntervalVychazek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PovoleniVychazek() As PriznakType
            Get
                Return Me.povoleniVychazekField
            End Get
            Set
                Me.povoleniVychazekField = value
                Me.RaisePropertyChanged("PovoleniVychazek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ZruseniVychazek() As PriznakType
            Get
                Return Me.zruseniVychazekField
            End Get
            Set
                Me.zruseniVychazekField = value
                Me.RaisePropertyChanged("ZruseniVychazek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property IndividualniVychazky() As PriznakType
            Get
                Return Me.individualniVychazkyField
            End Get
            Set
                Me.individualniVychazkyField = value
                Me.RaisePropertyChanged("IndividualniVychazky")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class IntervalVychazekType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private casOdField As String
        
        Private casDoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CasOd() As String
            Get
                Return Me.casOdField
            End Get
            Set
                Me.casOdField = value
                Me.RaisePropertyChanged("CasOd")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CasDo() As String
            Get
                Return Me.casDoField
            End Get
            Set
                Me.casDoField = value
                Me.RaisePropertyChanged("CasDo")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PrevzetiDoPeceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private prevzetiDoPeceField As PriznakType
        
        Private datumZmenyField As Date
        
        Private datumZmenyFieldSpecified As Boolean
        
        Private lekarPredalField As LekarType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PrevzetiDoPece() As PriznakType
            Get
                Return Me.prevzetiDoPeceField
            End Get
            Set
                Me.prevzetiDoPeceField = value
                Me.RaisePropertyChanged("PrevzetiDoPece")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumZmeny() As Date
            Get
                Return Me.datumZmenyField
            End Get
            Set
                Me.datumZmenyField = value
                Me.RaisePropertyChanged("DatumZmeny")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumZmenySpecified() As Boolean
            Get
                Return Me.datumZmenyFieldSpecified
            End Get
            Set
                Me.datumZmenyFieldSpecified = value
                Me.RaisePropertyChanged("DatumZmenySpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property LekarPredal() As LekarType
            Get
                Return Me.lekarPredalField
            End Get
            Set
                Me.lekarPredalField = value
                Me.RaisePropertyChanged("LekarPredal")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class LekarType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private nazevPzsField As String
        
        Private icoPzsField As String
        
        Private iczPzsField As String
        
        Private icpeField As String
        
        Private jmenoLekareField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property NazevPzs() As String
            Get
                Return Me.nazevPzsField
            End Get
            Set
                Me.nazevPzsField = value
                Me.RaisePropertyChanged("NazevPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IcoPzs() As String
            Get
                Return Me.icoPzsField
            End Get
            Set
                Me.icoPzsField = value
                Me.RaisePropertyChanged("IcoPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property IczPzs() As String
            Get
                Return Me.iczPzsField
            End Get
            Set
                Me.iczPzsField = value
                Me.RaisePropertyChanged("IczPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JmenoLekare() As String
            Get
                Return Me.jmenoLekareField
            End Get
            Set
                Me.jmenoLekareField = value
                Me.RaisePropertyChanged("JmenoLekare")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PredaniDoPeceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private predaniDoPeceField As PriznakType
        
        Private datumZmenyField As Date
        
        Private datumZmenyFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PredaniDoPece() As PriznakType
            Get
                Return Me.predaniDoPeceField
            End Get
            Set
                Me.predaniDoPeceField = value
                Me.RaisePropertyChanged("PredaniDoPece")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumZmeny() As Date
            Get
                Return Me.datumZmenyField
            End Get
            Set
                Me.datumZmenyField = value
                Me.RaisePropertyChanged("DatumZmeny")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumZmenySpecified() As Boolean
            Get
                Return Me.datumZmenyFieldSpecified
            End Get
            Set
                Me.datumZmenyFieldSpecified = value
                Me.RaisePropertyChanged("DatumZmenySpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
