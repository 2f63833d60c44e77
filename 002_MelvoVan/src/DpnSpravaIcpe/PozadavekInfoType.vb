' Request metadata: a Date, two strings and two KanalIdType values, written as five ordered
' elements. Every setter stores the value first and then raises PropertyChanged.
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Namespace DpnSpravaIcpe
<Serializable>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class PozadavekInfoType
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Always serialized; an instance built without setting Cas writes Date.MinValue.
    ''' </summary>
    Private casField As Date
    Private duvodUcelField As String
    Private popisField As String
    ''' <summary>
    ''' The two KanalIdType fields share a type but map to separate elements at Order 3 and 4;
    ''' swapping those Order values would swap their positions in the XML.
    ''' </summary>
    Private vstupniKanalIdField As KanalIdType
    Private pozadovanyVystupniKanalIdField As KanalIdType

    ''' <summary>
    ''' Once any XmlElement member sets Order, all of them must, because XmlSerializer rejects a mix
    ''' of ordered and unordered elements.
    ''' </summary>
    <XmlElement(Order:=0)>
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set
            Me.casField = value
            Me.RaisePropertyChanged("Cas")
        End Set
    End Property

    <XmlElement(Order:=1)>
    Public Property DuvodUcel() As String
        Get
            Return Me.duvodUcelField
        End Get
        Set
            Me.duvodUcelField = value
            Me.RaisePropertyChanged("DuvodUcel")
        End Set
    End Property

    ''' <summary>
    ''' A Nothing DuvodUcel or Popis is omitted, while an empty string writes an empty element.
    ''' </summary>
    <XmlElement(Order:=2)>
    Public Property Popis() As String
        Get
            Return Me.popisField
        End Get
        Set
            Me.popisField = value
            Me.RaisePropertyChanged("Popis")
        End Set
    End Property

    <XmlElement(Order:=3)>
    Public Property VstupniKanalId() As KanalIdType
        Get
            Return Me.vstupniKanalIdField
        End Get
        Set
            Me.vstupniKanalIdField = value
            Me.RaisePropertyChanged("VstupniKanalId")
        End Set
    End Property

    <XmlElement(Order:=4)>
    Public Property PozadovanyVystupniKanalId() As KanalIdType
        Get
            Return Me.pozadovanyVystupniKanalIdField
        End Get
        Set
            Me.pozadovanyVystupniKanalIdField = value
            Me.RaisePropertyChanged("PozadovanyVystupniKanalId")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
