' Defines the data types that XmlSerializer reads and writes for a web service's messages. Each
' class maps its properties to child XML elements in the fixed order given by each XmlElement
' Order value, under the XML namespace set by its XmlType attribute. Each property setter stores
' the value in a private backing field and then raises PropertyChanged with the property's name,
' so bound views see the change. The types nest into trees: zprava_bez_dotaz_type holds a document
' and a message; app_info_odpoved_type holds a verze_aplikace_type, which holds an array of
' typ_dokladu_type; lz_identifikovany_poskytovatel_type holds an adresa_type;
' identifikovana_osoba_type holds a jmeno_osoby_type. Instances share no state with each other.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace EOckovaniServiceReference
    
    ''' <summary>
    ''' Pairs a document with a message. Because of the Order values, Doklad is written before
    ''' Zprava, and XmlSerializer expects that same order when it reads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class zprava_bez_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Doklad. While it is Nothing, XmlSerializer leaves the Doklad element
        ''' out of the output, because the element is not marked nullable.
        ''' </summary>
        Private dokladField As pristupujici_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As pristupujici_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads Doklad
                ' already sees the new value. There is no equality check, so assigning the same
                ' object again still raises PropertyChanged.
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
        
        ''' <summary>
        ''' The event has no subscribers until a binding or caller attaches one. In that case
        ''' RaiseEvent does nothing, so the setters work without any handler.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in this class routes through this method. The name passed must match the
        ''' property name exactly, because listeners match on the string. It is Protected so a
        ''' derived class can raise the event for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class typ_dokladu_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for one document type. Verze, Prefix and Popis are strings that
        ''' XmlSerializer leaves out while they are Nothing.
        ''' </summary>
        Private verzeField As String
        
        Private prefixField As String
        
        Private popisField As String
        
        ''' <summary>
        ''' PlatOd has no matching Specified flag, so it is always written. If it was never set, it
        ''' holds Date's default value, and that default is what gets serialized.
        ''' </summary>
        Private platOdField As Date
        
        ''' <summary>
        ''' PlatDo is optional in the XML. It is written only when platDoFieldSpecified is True. For
        ''' example, setting PlatDo alone leaves the flag False and produces no PlatDo element.
        ''' </summary>
        Private platDoField As Date
        
        ''' <summary>
        ''' XmlSerializer reads this flag when writing, to decide whether PlatDo appears. When
        ''' reading, it sets the flag to True if a PlatDo element was present; otherwise the flag
        ''' stays False and PlatDo keeps its default.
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
                ' Setting PlatDo does not set PlatDoSpecified, so a caller that wants the value
                ' sent must also set PlatDoSpecified to True.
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
                Me.platDoFieldSpecified = value
                Me.RaisePropertyChanged("PlatDoSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class verze_aplikace_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for an application version record. The strings are written in Order 0 and
        ''' 1, before the Doklad items.
        ''' </summary>
        Private verzeField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' The items of this array are written as repeated Doklad sibling elements with no wrapper
        ''' element, because the property uses XmlElement rather than XmlArray. A Nothing or empty
        ''' array produces no Doklad elements.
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
                ' The array reference is replaced as a whole. Changing an item inside the existing
                ' array does not call this setter, so it raises no PropertyChanged.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class app_info_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Response payload. The current version record is written first, at Order 0, followed by
        ''' the server time.
        ''' </summary>
        Private aktualniVerzeField As verze_aplikace_type
        
        ''' <summary>
        ''' This Date has no DataType override, so it is written and read as a full date-time rather
        ''' than a date only. Unset, it holds Date's default value and is still written, since Date
        ''' is a value type.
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
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class app_info_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class has no properties, so an instance serializes to an empty element in its
        ''' namespace. Nothing in the class raises the event; it is present only to satisfy
        ''' INotifyPropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class stazeni_souboru_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Raw bytes that travel as base64 text because of the base64Binary DataType. For example,
        ''' 3 bytes become 4 characters, and 4 bytes become 8 characters with padding. A Nothing
        ''' array omits the element.
        ''' </summary>
        Private dokladField() As Byte
        
        ''' <summary>
        ''' The message part of the response follows the binary content, at Order 1.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=0)>  _
        Public Property Doklad() As Byte()
            Get
                ' The getter returns the stored array itself, so a caller that edits its bytes
                ' changes this object's content without any PropertyChanged.
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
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
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class lz_identifikovany_poskytovatel_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class's own XmlType namespace differs from the other classes here, so Nazev is
        ''' qualified with that namespace.
        ''' </summary>
        Private nazevField As String
        
        Private adresaField As adresa_type
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class adresa_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All eight address parts are strings written in Order 0 to 7, so values that look numeric
        ''' keep their exact text, including leading zeros or letters. Any part left as Nothing is
        ''' left out of the output.
        ''' </summary>
        Private nazevUliceField As String
        
        Private cisloPopisneField As String
        
        Private cisloEvidencniField As String
        
        Private cisloOrientacniField As String
        
        Private nazevObceField As String
        
        Private nazevCastiObceField As String
        
        Private nazevOkresuField As String
        
        ''' <summary>
        ''' Last element in the sequence, at Order 7. Input with this element placed before the
        ''' others does not match the declared order.
        ''' </summary>
        Private pSCField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property NazevUlice() As String
            Get
                Return Me.nazevUliceField
            End Get
            Set
                Me.nazevUliceField = value
                Me.RaisePropertyChanged("NazevUlice")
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
        Public Property CisloEvidencni() As String
            Get
                Return Me.cisloEvidencniField
            End Get
            Set
                Me.cisloEvidencniField = value
                Me.RaisePropertyChanged("CisloEvidencni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NazevCastiObce() As String
            Get
                Return Me.nazevCastiObceField
            End Get
            Set
                Me.nazevCastiObceField = value
                Me.RaisePropertyChanged("NazevCastiObce")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NazevOkresu() As String
            Get
                Return Me.nazevOkresuField
            End Get
            Set
                Me.nazevOkresuField = value
                Me.RaisePropertyChanged("NazevOkresu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property PSC() As String
            Get
                Return Me.pSCField
            End Get
            Set
                Me.pSCField = value
                Me.RaisePropertyChanged("PSC")
            End Set
        End Property
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Class identifikovana_osoba_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Identifier written first, before the name, at Order 0.
        ''' </summary>
        Private kodField As String
        
        ''' <summary>
        ''' Holds the person's name as a nested jmeno_osoby_type. Nothing leaves the Jmeno element
        ''' out.
        ''' </summary>
        Private jmenoField As jmeno_osoby_type
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Jmeno() As jmeno_osoby_type
            Get
                Return Me.jmenoField
            End Get
            Set
                ' As in the other setters, the reference is stored first and the event is raised
                ' afterwards. Changes made inside the nested name object do not raise
                ' PropertyChanged on this object.
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
