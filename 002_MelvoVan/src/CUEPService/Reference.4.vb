' Defines message classes that XmlSerializer writes to XML and reads back for a SOAP web-service
' client. Each request (dotaz) class pairs a Doklad body with a Zprava element, and each response
' (odpoved) class pairs a Doklad body with a ZpravaOdpoved element. Elements are written in the
' order of their Order values. Elements whose attribute names a separate namespace go under the
' shared common namespace instead of the type's own. Every setter stores its value and then raises
' PropertyChanged with the property's name, so listeners also see assignments the serializer makes
' while reading a response.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CUEPService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_predpisu_ke_schvaleni_epo_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the Doklad body of the request. While it is Nothing, the serializer leaves the
        ''' Doklad element out of the XML it writes.
        ''' </summary>
        Private dokladField As nacteni_predpisu_ke_schvaleni_epo_doklad_dotaz_type
        
        ''' <summary>
        ''' Holds the Zprava element, which is written under the common namespace after Doklad, as
        ''' its Order of 1 requires.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_predpisu_ke_schvaleni_epo_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads Doklad
                ' inside PropertyChanged already sees the new value.
                Me.dokladField = value
                ' There is no equality check, so assigning the same object again still raises
                ' PropertyChanged.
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
                ' This string must match the property name exactly, because listeners find the
                ' changed property by this name. Renaming the property without changing the string
                ' would leave them watching a name that never fires.
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by all properties of the class. With no subscribers, RaiseEvent does nothing, so
        ''' setters work the same with or without listeners.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived classes can raise the event for their own properties. A
        ''' derived class then needs no event of its own.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes Me as the sender, so a handler attached to several objects can tell which one
            ' changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_prilohy_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written as plain element text first in the Doklad of an attachment response. Nothing
        ''' checks its format.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' Typed as kompletni_priloha_type, so this response carries the Soubor bytes together with
        ''' the inherited descriptive elements. The list response further down uses the shorter base
        ''' type.
        ''' </summary>
        Private prilohaField As kompletni_priloha_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' Raised only on assignment. Changes made inside objects held by other properties
                ' do not pass through this setter.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Priloha() As kompletni_priloha_type
            Get
                Return Me.prilohaField
            End Get
            Set
                Me.prilohaField = value
                ' Replacing the whole attachment object raises one notification. Setting Soubor or
                ' other members on it afterwards notifies that object's own subscribers, not this
                ' one's.
                Me.RaisePropertyChanged("Priloha")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class kompletni_priloha_type
        Inherits zkracena_priloha_type
        
        ''' <summary>
        ''' Holds the raw attachment bytes. Nothing limits their size here, so the whole file sits
        ''' in memory while it is serialized.
        ''' </summary>
        Private souborField() As Byte
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=0)>  _
        Public Property Soubor() As Byte()
            Get
                ' Returns the stored array itself. Changing its bytes in place changes this
                ' object's content without raising PropertyChanged.
                Return Me.souborField
            End Get
            Set
                Me.souborField = value
                ' Calls the inherited RaisePropertyChanged, so subscribers to the base
                ' PropertyChanged event also hear about Soubor. Because XmlSerializer writes
                ' inherited elements first, Soubor follows Zalozeni even though its Order restarts
                ' at 0.
                Me.RaisePropertyChanged("Soubor")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(kompletni_priloha_type))>  _
    Partial Public Class zkracena_priloha_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backs ID_Prilohy, the first element of both attachment forms.
        ''' </summary>
        Private iD_PrilohyField As String
        
        ''' <summary>
        ''' Holds a typ_prilohy value, written second in Order.
        ''' </summary>
        Private typPrilohyField As typ_prilohy
        
        Private nazevField As String
        
        Private popisField As String
        
        ''' <summary>
        ''' Backs ZP, written as plain text at Order 4. No validation is applied here.
        ''' </summary>
        Private zpField As String
        
        Private jmenoUzivateleField As String
        
        ''' <summary>
        ''' Holds a typ_pristupujiciho value written at Order 6, after JmenoUzivatele.
        ''' </summary>
        Private roleUzivateleField As typ_pristupujiciho
        
        ''' <summary>
        ''' Backs PZS. Its element goes under the common namespace, even though the surrounding
        ''' attachment type belongs to the service namespace.
        ''' </summary>
        Private pZSField As identifikovany_poskytovatel_type
        
        ''' <summary>
        ''' Date is a value type, so an unset Zalozeni holds Date.MinValue rather than Nothing. The
        ''' serializer writes that value as it stands.
        ''' </summary>
        Private zalozeniField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Prilohy() As String
            Get
                Return Me.iD_PrilohyField
            End Get
            Set
                Me.iD_PrilohyField = value
                ' The Order values 0 through 8 fix the element sequence on the wire. Reordering or
                ' renumbering them changes the XML that the service receives or expects to read.
                Me.RaisePropertyChanged("ID_Prilohy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property TypPrilohy() As typ_prilohy
            Get
                Return Me.typPrilohyField
            End Get
            Set
                Me.typPrilohyField = value
                Me.RaisePropertyChanged("TypPrilohy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                ' Nazev here is unrelated to the Nazev of identifikovany_poskytovatel_type. Each
                ' class keeps its own field and raises its own event.
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ZP() As String
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
                ' The name raised is "ZP", exactly as the property is spelled.
                Me.RaisePropertyChanged("ZP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property JmenoUzivatele() As String
            Get
                Return Me.jmenoUzivateleField
            End Get
            Set
                Me.jmenoUzivateleField = value
                Me.RaisePropertyChanged("JmenoUzivatele")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property RoleUzivatele() As typ_pristupujiciho
            Get
                Return Me.roleUzivateleField
            End Get
            Set
                Me.roleUzivateleField = value
                ' Setting RoleUzivatele does not touch JmenoUzivatele or PZS. Each element is
                ' stored and serialized independently.
                Me.RaisePropertyChanged("RoleUzivatele")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=7)>  _
        Public Property PZS() As identifikovany_poskytovatel_type
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
                Me.RaisePropertyChanged("PZS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Zalozeni() As Date
            Get
                Return Me.zalozeniField
            End Get
            Set
                Me.zalozeniField = value
                ' Notification is raised even if the new Date equals the old one.
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        ''' <summary>
        ''' Also used by kompletni_priloha_type through inheritance. A subscriber attached to a
        ''' derived instance therefore receives notices for the base and derived properties alike.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected and not overridable, so the derived attachment class reaches this same method
        ''' rather than replacing it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Partial Public Class identifikovany_poskytovatel_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The whole type is declared in the common namespace, so its child elements are written
        ''' there too. That holds even when it is nested inside an attachment from the service
        ''' namespace.
        ''' </summary>
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' IC and DIC are stored as strings, so leading zeros and any formatting are kept as sent.
        ''' </summary>
        Private icField As String
        
        Private dICField As String
        
        Private telefonField As String
        
        ''' <summary>
        ''' Adresa and AdresaTextem are separate elements. Setting one does not fill or clear the
        ''' other, and both are written if both are set.
        ''' </summary>
        Private adresaField As adresa_type
        
        ''' <summary>
        ''' Written last, at Order 6, after the structured Adresa element.
        ''' </summary>
        Private adresaTextemField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                ' Each setter raises its own property name, so a listener can react to Kod alone.
                Me.RaisePropertyChanged("Kod")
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property IC() As String
            Get
                Return Me.icField
            End Get
            Set
                Me.icField = value
                Me.RaisePropertyChanged("IC")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DIC() As String
            Get
                Return Me.dICField
            End Get
            Set
                Me.dICField = value
                Me.RaisePropertyChanged("DIC")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                ' Replacing the Adresa object raises this notice. Changing members of the existing
                ' adresa_type instance does not.
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property AdresaTextem() As String
            Get
                Return Me.adresaTextemField
            End Get
            Set
                Me.adresaTextemField = value
                Me.RaisePropertyChanged("AdresaTextem")
            End Set
        End Property
        
        ''' <summary>
        ''' One event per instance, raised by all seven setters through RaisePropertyChanged.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_prilohy_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the response body. It is a nacteni_prilohy_doklad_odpoved_type, so its Priloha
        ''' includes the Soubor bytes.
        ''' </summary>
        Private dokladField As nacteni_prilohy_doklad_odpoved_type
        
        ''' <summary>
        ''' The response pairs its body with ZpravaOdpoved, not Zprava, and writes it under the
        ''' common namespace at Order 1.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_prilohy_doklad_odpoved_type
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
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                ' The name raised is "ZpravaOdpoved", matching the property rather than the field.
                Me.RaisePropertyChanged("ZpravaOdpoved")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_prilohy_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The first element of the attachment request body, written under the common namespace
        ''' before the two strings below.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Written at Order 1 as plain text. Nothing here checks whether it is empty before
        ''' sending.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' Written at Order 2, after ID_Dokladu. Swapping the Order values would swap the two
        ''' strings in the XML.
        ''' </summary>
        Private iD_PrilohyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                ' Raised after the reference is stored. Later edits inside the same
                ' identifikace_pristupujiciho_type object do not come through here.
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ID_Prilohy() As String
            Get
                Return Me.iD_PrilohyField
            End Get
            Set
                Me.iD_PrilohyField = value
                Me.RaisePropertyChanged("ID_Prilohy")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class nacteni_prilohy_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The request envelope for loading one attachment; this body is written first.
        ''' </summary>
        Private dokladField As nacteni_prilohy_doklad_dotaz_type
        
        ''' <summary>
        ''' Holds the Zprava element, as in the other request envelope. The same zprava_dotaz_type
        ''' is reused across requests.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_prilohy_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' Assigning Doklad raises one notice, whatever the values inside the assigned
                ' body.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
    Partial Public Class seznam_priloh_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written first, before the list of attachments.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' Holds the attachment list in the short form. Because of XmlInclude on the base type, the
        ''' serializer can also read full attachments here when the XML marks them with xsi:type.
        ''' </summary>
        Private prilohaField() As zkracena_priloha_type
        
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
        <System.Xml.Serialization.XmlElementAttribute("Priloha", Order:=1)>  _
        Public Property Priloha() As zkracena_priloha_type()
            Get
                ' Returns the stored array. Replacing an item in place raises no notification.
                Return Me.prilohaField
            End Get
            Set
                Me.prilohaField = value
                ' Only assigning a whole new array raises "Priloha".
                Me.RaisePropertyChanged("Priloha")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The same pattern as the other classes: every setter funnels through here with its
            ' literal property name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
