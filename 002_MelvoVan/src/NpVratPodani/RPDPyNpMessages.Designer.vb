Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace NpVratPodani
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PripadRpdpType
        Inherits PripadAbstractNpType
        
        Private osetrovanaOsobaField As PojistenecNpType
        
        Private adresaOsetrovaneOsobyField As AdresaNpType
        
        Private datumOdField As Date
        
        Private datumOdFieldSpecified As Boolean
        
        Private kodDiagnozyField As String
        
        Private hospitalizaceField() As HospitalizaceType
        
        Private trvaniKeDniField As Date
        
        Private trvaniKeDniFieldSpecified As Boolean
        
        Private datumDoField As Date
        
        Private datumDoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AdresaOsetrovaneOsoby() As AdresaNpType
            Get
                Return Me.adresaOsetrovaneOsobyField
            End Get
            Set
                Me.adresaOsetrovaneOsobyField = value
                Me.RaisePropertyChanged("AdresaOsetrovaneOsoby")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumOdSpecified() As Boolean
            Get
                Return Me.datumOdFieldSpecified
            End Get
            Set
                Me.datumOdFieldSpecified = value
                Me.RaisePropertyChanged("DatumOdSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property KodDiagnozy() As String
            Get
                Return Me.kodDiagnozyField
            End Get
            Set
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Hospitalizace", Order:=4)>  _
        Public Property Hospitalizace() As HospitalizaceType()
            Get
                Return Me.hospitalizaceField
            End Get
            Set
                Me.hospitalizaceField = value
                Me.RaisePropertyChanged("Hospitalizace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=5)>  _
        Public Property TrvaniKeDni() As Date
            Get
                Return Me.trvaniKeDniField
            End Get
            Set
                Me.trvaniKeDniField = value
                Me.RaisePropertyChanged("TrvaniKeDni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TrvaniKeDniSpecified() As Boolean
            Get
                Return Me.trvaniKeDniFieldSpecified
            End Get
            Set
                Me.trvaniKeDniFieldSpecified = value
                Me.RaisePropertyChanged("TrvaniKeDniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumDoSpecified() As Boolean
            Get
                Return Me.datumDoFieldSpecified
            End Get
            Set
                Me.datumDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumDoSpecified")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PojistenecNpType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private jmenoField As String
        
        Private prijmeniField As String
        
        Private itemField As Object
        
        Private kontaktField As KontaktType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DatumNarozeni", GetType(Date), DataType:="date", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=2)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Kontakt() As KontaktType
            Get
                Return Me.kontaktField
            End Get
            Set
                Me.kontaktField = value
                Me.RaisePropertyChanged("Kontakt")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class KontaktType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private telefonField As String
        
        Private emailField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class AdresaNpType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private uliceField As String
        
        Private cisloPopisneField As String
        
        Private cisloOrientacniField As String
        
        Private nazevObceField As String
        
        Private postovniSmerovaciCisloField As String
        
        Private kodStatuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set
                Me.uliceField = value
                Me.RaisePropertyChanged("Ulice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloPopisne() As String
            Get
                Return Me.cisloPopisneField
            End Get
            Set
                Me.cisloPopisneField = value
                Me.RaisePropertyChanged("CisloPopisne")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class HospitalizaceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datumOdField As Date
        
        Private datumDoField As Date
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PripadRpopType
        Inherits PripadAbstractNpType
        
        Private osetrovanaOsobaField As PojistenecNpType
        
        Private udajeOsetrovaniPeceField As UdajeOsetrovaniPeceType
        
        Private datumOdField As Date
        
        Private hospitalizaceField() As HospitalizaceType
        
        Private trvaniKeDniField As Date
        
        Private trvaniKeDniFieldSpecified As Boolean
        
        Private datumDoField As Date
        
        Private datumDoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property UdajeOsetrovaniPece() As UdajeOsetrovaniPeceType
            Get
                Return Me.udajeOsetrovaniPeceField
            End Get
            Set
                Me.udajeOsetrovaniPeceField = value
                Me.RaisePropertyChanged("UdajeOsetrovaniPece")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Hospitalizace", Order:=3)>  _
        Public Property Hospitalizace() As HospitalizaceType()
            Get
                Return Me.hospitalizaceField
            End Get
            Set
                Me.hospitalizaceField = value
                Me.RaisePropertyChanged("Hospitalizace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=4)>  _
        Public Property TrvaniKeDni() As Date
            Get
                Return Me.trvaniKeDniField
            End Get
            Set
                Me.trvaniKeDniField = value
                Me.RaisePropertyChanged("TrvaniKeDni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TrvaniKeDniSpecified() As Boolean
            Get
                Return Me.trvaniKeDniFieldSpecified
            End Get
            Set
                Me.trvaniKeDniFieldSpecified = value
                Me.RaisePropertyChanged("TrvaniKeDniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=5)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumDoSpecified() As Boolean
            Get
                Return Me.datumDoFieldSpecified
            End Get
            Set
                Me.datumDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumDoSpecified")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class UdajeOsetrovaniPeceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private itemField As PriznakType
        
        Private itemElementNameField As ItemChoiceType2
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NarizenaKarantena", GetType(PriznakType), Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("NemuzePecovatODite", GetType(PriznakType), Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("Onemocnela", GetType(PriznakType), Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As PriznakType
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType2
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class StavZpracovaniNpType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private stavPodaniField As String
        
        Private poznamkaField As String
        
        Private casZmenyField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property StavPodani() As String
            Get
                Return Me.stavPodaniField
            End Get
            Set
                Me.stavPodaniField = value
                Me.RaisePropertyChanged("StavPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Poznamka() As String
            Get
                Return Me.poznamkaField
            End Get
            Set
                Me.poznamkaField = value
                Me.RaisePropertyChanged("Poznamka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CasZmeny() As Date
            Get
                Return Me.casZmenyField
            End Get
            Set
                Me.casZmenyField = value
                Me.RaisePropertyChanged("CasZmeny")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZmenaDiagnozyType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datumZmenyField As Date
        
        Private kodDiagnozyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumZmeny() As Date
            Get
                Return Me.datumZmenyField
            End Get
            Set
                Me.datumZmenyField = value
                Me.RaisePropertyChanged("DatumZmeny")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property KodDiagnozy() As String
            Get
                Return Me.kodDiagnozyField
            End Get
            Set
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
