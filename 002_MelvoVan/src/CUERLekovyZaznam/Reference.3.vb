Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace CUERLekovyZaznam

    ' Types of the 201912 contract (Reference.2.vb) that no file of the repository held: the message
    ' contracts of its five operations, as CUERLekarServiceSoapClient.vb fills and reads them, and
    ' the data types that the other files name. The contract has no job in MelvoVan.

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistLekovyZaznamRequest
        ''' <summary>
        ''' The field and its type share the name NacistLekovyZaznamLekarDotaz, and the element
        ''' takes the field's name. The namespace here differs from the cuep one, so these elements
        ''' never match the CUEPService contracts.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public NacistLekovyZaznamLekarDotaz As NacistLekovyZaznamLekarDotaz
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistLekovyZaznamResponse
        ''' <summary>
        ''' The unwrapped reply element is NacistLekovyZaznamOdpoved, the same name as its type.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public NacistLekovyZaznamOdpoved As NacistLekovyZaznamOdpoved
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class OverDuplicityRequest
        ''' <summary>
        ''' OverDuplicityDotaz is both the field and the type, so renaming either one breaks the
        ''' element name or the binding.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public OverDuplicityDotaz As OverDuplicityDotaz
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class OverDuplicityResponse
        ''' <summary>
        ''' The reply element is OverDuplicityOdpoved, in the same namespace as the other members of
        ''' this file.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public OverDuplicityOdpoved As OverDuplicityOdpoved
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZjistitPoznamkyHvlpRequest
        ''' <summary>
        ''' ZjistitPoznamkyHvlpDotaz is the single body part, placed first by Order 0.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public ZjistitPoznamkyHvlpDotaz As ZjistitPoznamkyHvlpDotaz
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZjistitPoznamkyHvlpResponse
        ''' <summary>
        ''' The reply element ZjistitPoznamkyHvlpOdpoved is read into the type of the same name.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public ZjistitPoznamkyHvlpOdpoved As ZjistitPoznamkyHvlpOdpoved
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class GetAppInfoRequest
        ''' <summary>
        ''' app_info_dotaz_type resolves to the class declared below in CUERLekovyZaznam, not the
        ''' CUEPService one.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public AppInfoDotaz As app_info_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class GetAppInfoResponse
        ''' <summary>
        ''' The element name matches CUEPService's AppInfoOdpoved, but its namespace differs.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public AppInfoOdpoved As app_info_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class AppPingRequest
        ''' <summary>
        ''' AppPing keeps the same element names as in CUEPService, but qualified by this contract's
        ''' namespace.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public AppPingDotaz As zprava_bez_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class AppPingResponse
        ''' <summary>
        ''' This reply is an unwrapped element, like every other body member here.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201912", Order:=0)>
        Public AppPingOdpoved As zprava_bez_odpoved_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201912")>
    Partial Public Class chyba_type
        ''' <summary>
        ''' Under XmlSerializer, which XmlType targets, each public read-write property becomes an
        ''' element named after it. A Nothing string is left out of the output.
        ''' </summary>
        Public Property Kod As String
        Public Property Skupina As String
        Public Property Popis As String
        Public Property Doporuceni As String
    End Class

    ''' <summary>The error of one HVLP in ZjistitPoznamkyHvlpOdpovedDoklad.</summary>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201912")>
    Partial Public Class Chyba
        Inherits chyba_type
    End Class

    ''' <summary>A note on an HVLP (HvlpPoznamka.Poznamky): its kind, priority and text.</summary>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201912")>
    Partial Public Class Poznamka
        ''' <summary>
        ''' The property named Typ, typed PoznamkaTyp, gives the kind of the note.
        ''' </summary>
        Public Property Typ As PoznamkaTyp
        Public Property Priorita As Priorita
        Public Property Text As String
    End Class

    ''' <summary>Who the notes of ZjistitPoznamkyHvlpDotaz are meant for.</summary>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201912")>
    Partial Public Class Prijemce
        ''' <summary>
        ''' Role is the only member, so the recipient is defined by its role alone.
        ''' </summary>
        Public Property Role As Role
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201912")>
    Partial Public Class app_info_dotaz_type
        ''' <summary>
        ''' The element name Zprava comes from the property name.
        ''' </summary>
        Public Property Zprava As zprava_dotaz_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201912")>
    Partial Public Class app_info_odpoved_type
        ''' <summary>
        ''' Date is a value type, so XmlSerializer always writes it. If the element is absent, the
        ''' property keeps Date's default value.
        ''' </summary>
        Public Property DatumCasServeru As Date
        ''' <summary>
        ''' Zprava is a reference type, so it stays Nothing when the element is absent.
        ''' </summary>
        Public Property Zprava As zprava_odpoved_type
    End Class

End Namespace
