' Describes changes to permitted outings: an optional date range, a list of daily time windows,
' and three flags for granting, cancelling and individual outings, written as six ordered
' elements. The two dates are value types, and each is paired with a Specified flag that
' XmlSerializer uses to decide whether to write the element and sets when reading it. The windows
' are IntervalVychazekType items held in an array. Each setter stores the value and then raises
' PropertyChanged with the property name.
Imports System.Xml.Serialization

Namespace DpnVratPodani
'''<summary>
''' Informace o vycházkách na DPN
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class ZmenaVychazekType
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Each date field is paired with the Boolean that follows it; the date alone, left at its
    ''' default Date.MinValue, is not written unless that flag is True.
    ''' </summary>
    Private datumVychazkyOdField As Date
    
    Private datumVychazkyOdFieldSpecified As Boolean
    
    Private datumVychazkyDoField As Date
    
    Private datumVychazkyDoFieldSpecified As Boolean
    
    ''' <summary>
    ''' The array of time windows is Nothing until assigned.
    ''' </summary>
    Private intervalVychazekField() As IntervalVychazekType
    
    Private povoleniVychazekField As PriznakType
    
    Private zruseniVychazekField As PriznakType
    
    Private individualniVychazkyField As PriznakType
    
    '''<summary>
    '''Datum od kdy jsou povoleny vycházky
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVychazkyOd() As Date
        Get
            Return Me.datumVychazkyOdField
        End Get
        Set (Value As Date)
            Me.datumVychazkyOdField = value
            Me.RaisePropertyChanged("DatumVychazkyOd")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML, and setting DatumVychazkyOd without setting this
    ''' flag True leaves the date out of the output.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumVychazkyOdSpecified() As Boolean
        Get
            Return Me.datumVychazkyOdFieldSpecified
        End Get
        Set (Value As Boolean)
            Me.datumVychazkyOdFieldSpecified = value
            Me.RaisePropertyChanged("DatumVychazkyOdSpecified")
        End Set
    End Property
    
    '''<summary>
    '''Datum do kdy jsou povoleny vycházky
    '''</summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumVychazkyDo() As Date
        Get
            Return Me.datumVychazkyDoField
        End Get
        Set (Value As Date)
            Me.datumVychazkyDoField = value
            Me.RaisePropertyChanged("DatumVychazkyDo")
        End Set
    End Property
    
    ''' <summary>
    ''' Follows the same rule as DatumVychazkyOdSpecified, independently for the end date, so either
    ''' bound can be sent alone; nothing checks that the end date follows the start date.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumVychazkyDoSpecified() As Boolean
        Get
            Return Me.datumVychazkyDoFieldSpecified
        End Get
        Set (Value As Boolean)
            Me.datumVychazkyDoFieldSpecified = value
            Me.RaisePropertyChanged("DatumVychazkyDoSpecified")
        End Set
    End Property
    
    ''' <summary>
    ''' The explicit element name makes each array item a separate IntervalVychazek element directly
    ''' inside this one, with no wrapper; for example, two windows produce two sibling
    ''' IntervalVychazek elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IntervalVychazek", Order:=2)>  _
    Public Property IntervalVychazek() As IntervalVychazekType()
        Get
            Return Me.intervalVychazekField
        End Get
        Set (Value() As IntervalVychazekType)
            ' Replacing the whole array raises PropertyChanged, but editing an item in place does
            ' not, because the array itself sends no notification.
            Me.intervalVychazekField = value
            Me.RaisePropertyChanged("IntervalVychazek")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property PovoleniVychazek() As PriznakType
        Get
            Return Me.povoleniVychazekField
        End Get
        Set (Value As PriznakType)
            Me.povoleniVychazekField = value
            Me.RaisePropertyChanged("PovoleniVychazek")
        End Set
    End Property
    
    ''' <summary>
    ''' PovoleniVychazek, ZruseniVychazek and IndividualniVychazky are set independently, and
    ''' nothing here stops a grant flag and a cancellation flag from being set together.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property ZruseniVychazek() As PriznakType
        Get
            Return Me.zruseniVychazekField
        End Get
        Set (Value As PriznakType)
            Me.zruseniVychazekField = value
            Me.RaisePropertyChanged("ZruseniVychazek")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property IndividualniVychazky() As PriznakType
        Get
            Return Me.individualniVychazkyField
        End Get
        Set (Value As PriznakType)
            Me.individualniVychazkyField = value
            Me.RaisePropertyChanged("IndividualniVychazky")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
