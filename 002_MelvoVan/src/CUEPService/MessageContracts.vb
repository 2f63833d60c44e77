' Message contracts of the CUEPService operations: one unwrapped body part each, under the name
' the client sets (inValue) and reads (retVal).
Option Strict Off
Option Explicit On

Namespace CUEPService

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingRequest
        ''' <summary>
        ''' AppPingDotaz names the request element, because the attribute gives no Name and the
        ''' element name then comes from the field. With IsWrapped false, that element sits straight
        ''' in the SOAP body with no operation wrapper around it. Renaming the field changes the XML
        ''' sent, so field names in this file must stay as the service reads them.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public AppPingDotaz As MelvoVan.CUEPService.zprava_bez_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingResponse
        ''' <summary>
        ''' The reply body is one AppPingOdpoved element in the cuep namespace. It is read into
        ''' zprava_bez_odpoved_type, the same type that answers AppPingZEP, PripravitVydeje,
        ''' PrevzitVydeje and ZrusitPrilohu, so a change to that type affects all five replies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public AppPingOdpoved As MelvoVan.CUEPService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingZEPRequest
        ''' <summary>
        ''' This request carries zprava_zep_dotaz_type, which differs from plain AppPing's
        ''' zprava_bez_dotaz_type. Its reply below still shares zprava_bez_odpoved_type, so callers
        ''' can handle both ping replies with one routine.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public AppPingZEPDotaz As MelvoVan.CUEPService.zprava_zep_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingZEPResponse
        ''' <summary>
        ''' The reply type matches AppPingResponse, but the element here is AppPingZEPOdpoved. The
        ''' two response classes therefore read different elements and cannot stand in for each
        ''' other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public AppPingZEPOdpoved As MelvoVan.CUEPService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistPoukazRequest
        ''' <summary>
        ''' The field is NacteniPredpisuDotaz although the class is NacistPoukazRequest. The element
        ''' name follows the field, so keep the field as it is. nacteni_dokladu_dotaz_type is the
        ''' request type of six operations here: NacistPoukaz, StahnoutPruvodku, NacistVydej,
        ''' NacistReklamaci and both NacistInformaceOZrusenem requests.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniPredpisuDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistPoukazResponse
        ''' <summary>
        ''' nacteni_predpisu_epo_odpoved_type appears in no other contract of this file, so changes
        ''' to it touch only this reply. Order 0 places it first, and it is the only body part.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniPredpisuOdpoved As MelvoVan.CUEPService.nacteni_predpisu_epo_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitPoukazRequest
        ''' <summary>
        ''' zalozeni_predpisu_epo_dotaz_type is used only by this request. Its reply, unlike the
        ''' request, is the shared ulozeni_dokladu_odpoved_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZalozeniPredpisuDotaz As MelvoVan.CUEPService.zalozeni_predpisu_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitPoukazResponse
        ''' <summary>
        ''' ulozeni_dokladu_odpoved_type is the reply type of eight operations in this file:
        ''' ZalozitPoukaz, ZmenitPoukaz, ZalozitVydej, ZmenitVydej, ZmenitStavPoukazu,
        ''' ZmenitStavSchvalovaniPoukazu, ZmenitUdajePoukazu and ProvestSchvaleni. Each gives the
        ''' element its own name through its field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZalozeniPredpisuOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitPoukazRequest
        ''' <summary>
        ''' zmena_predpisu_epo_dotaz_type belongs to this request alone, and its element is
        ''' ZmenaPredpisuDotaz, the field's name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaPredpisuDotaz As MelvoVan.CUEPService.zmena_predpisu_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitPoukazResponse
        ''' <summary>
        ''' The reply has the same shape as ZalozitPoukazResponse, but the element is
        ''' ZmenaPredpisuOdpoved. Reading code can treat both results alike once unpacked.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaPredpisuOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitPoukazRequest
        ''' <summary>
        ''' zruseni_dokladu_dotaz_type is used only here. ZrusitVydej and ZrusitReklamaci each send
        ''' their own request type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniPredpisuDotaz As MelvoVan.CUEPService.zruseni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitPoukazResponse
        ''' <summary>
        ''' ZruseniDokladuOdpoved is the field name and type in ZrusitPoukazResponse,
        ''' ZrusitVydejResponse and ZrusitReklamaciResponse alike. All three cancel replies thus
        ''' carry the same element and are read the same way.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniDokladuOdpoved As MelvoVan.CUEPService.zruseni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutPruvodkuRequest
        ''' <summary>
        ''' StazeniPruvodkyDotaz reuses nacteni_dokladu_dotaz_type, so a caller fills it like a
        ''' NacistPoukaz request. Only the element name differs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public StazeniPruvodkyDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutPruvodkuResponse
        ''' <summary>
        ''' stazeni_souboru_odpoved_type is also the reply of StahnoutVydeje, so both download
        ''' operations return the same shape.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public StazeniPruvodkyOdpoved As MelvoVan.CUEPService.stazeni_souboru_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistVydejRequest
        ''' <summary>
        ''' NacteniVydejeDotaz again uses nacteni_dokladu_dotaz_type. The request shape matches
        ''' NacistPoukaz even though the reply differs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniVydejeDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistVydejResponse
        ''' <summary>
        ''' nacteni_vydeje_epo_odpoved_type is used only by this reply, unlike the shared request
        ''' type above.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniVydejeOdpoved As MelvoVan.CUEPService.nacteni_vydeje_epo_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitVydejRequest
        ''' <summary>
        ''' zalozeni_vydeje_epo_dotaz_type is used only by this request. It is a different type from
        ''' the one ZalozitPoukazRequest sends.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZalozeniVydejeDotaz As MelvoVan.CUEPService.zalozeni_vydeje_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitVydejResponse
        ''' <summary>
        ''' The reply reuses ulozeni_dokladu_odpoved_type under the element ZalozeniVydejeOdpoved.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZalozeniVydejeOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitVydejRequest
        ''' <summary>
        ''' zmena_vydeje_epo_dotaz_type appears only here, separate from
        ''' zmena_predpisu_epo_dotaz_type of ZmenitPoukazRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaVydejeDotaz As MelvoVan.CUEPService.zmena_vydeje_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitVydejResponse
        ''' <summary>
        ''' ZmenaVydejeOdpoved carries the shared ulozeni_dokladu_odpoved_type, the same as the
        ''' other save replies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaVydejeOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitVydejRequest
        ''' <summary>
        ''' zruseni_vydeje_epo_dotaz_type is a second cancel request type, distinct from the
        ''' zruseni_dokladu_dotaz_type that ZrusitPoukazRequest sends.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniVydejeDotaz As MelvoVan.CUEPService.zruseni_vydeje_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitVydejResponse
        ''' <summary>
        ''' This body member matches ZrusitPoukazResponse in field name and type. The two classes
        ''' therefore map the same XML element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniDokladuOdpoved As MelvoVan.CUEPService.zruseni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitReklamaciRequest
        ''' <summary>
        ''' zalozeni_reklamace_epo_dotaz_type appears only in this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZalozeniReklamaceDotaz As MelvoVan.CUEPService.zalozeni_reklamace_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitReklamaciResponse
        ''' <summary>
        ''' The reply uses ulozeni_reklamace_epo_odpoved_type, not ulozeni_dokladu_odpoved_type.
        ''' Code that handles the other save replies cannot take this one unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZalozeniReklamaceOdpoved As MelvoVan.CUEPService.ulozeni_reklamace_epo_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistReklamaciRequest
        ''' <summary>
        ''' NacteniReklamaceDotaz is one more user of nacteni_dokladu_dotaz_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniReklamaceDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistReklamaciResponse
        ''' <summary>
        ''' nacteni_reklamace_epo_odpoved_type is used only by this reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniReklamaceOdpoved As MelvoVan.CUEPService.nacteni_reklamace_epo_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitReklamaciRequest
        ''' <summary>
        ''' zruseni_reklamace_epo_dotaz_type is the third distinct cancel request type. The reply
        ''' below is the shared ZruseniDokladuOdpoved.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniReklamaceDotaz As MelvoVan.CUEPService.zruseni_reklamace_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitReklamaciResponse
        ''' <summary>
        ''' This is the same element and type as in the other two cancel replies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniDokladuOdpoved As MelvoVan.CUEPService.zruseni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistInformaceOZrusenemPoukazuRequest
        ''' <summary>
        ''' This request sends nacteni_dokladu_dotaz_type under the element
        ''' NacteniInformaceOZrusenemPoukazuDotaz.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniInformaceOZrusenemPoukazuDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistInformaceOZrusenemPoukazuResponse
        ''' <summary>
        ''' nacteni_informace_o_zrusenem_dokladu_odpoved_type is shared with
        ''' NacistInformaceOZrusenemVydejiResponse. Only the element name tells the two replies
        ''' apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniInformaceOZrusenemPoukazuOdpoved As MelvoVan.CUEPService.nacteni_informace_o_zrusenem_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistInformaceOZrusenemVydejiRequest
        ''' <summary>
        ''' This is the same request type as the Poukazu variant above, sent under the element
        ''' NacteniInformaceOZrusenemVydejiDotaz.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniInformaceOZrusenemVydejiDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistInformaceOZrusenemVydejiResponse
        ''' <summary>
        ''' It has the same reply type as NacistInformaceOZrusenemPoukazuResponse, under its own
        ''' element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniInformaceOZrusenemVydejiOdpoved As MelvoVan.CUEPService.nacteni_informace_o_zrusenem_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitStavPoukazuRequest
        ''' <summary>
        ''' zmena_stavu_predpisu_dotaz_type is used only here. Note that the field says Predpisu
        ''' while the class says Poukazu.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaStavuPredpisuDotaz As MelvoVan.CUEPService.zmena_stavu_predpisu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitStavPoukazuResponse
        ''' <summary>
        ''' The reply reuses ulozeni_dokladu_odpoved_type as ZmenaStavuPredpisuOdpoved.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaStavuPredpisuOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitStavSchvalovaniPoukazuRequest
        ''' <summary>
        ''' zmena_stavu_schvalovani_predpisu_dotaz_type is used only by this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaStavuSchvalovaniPredpisuDotaz As MelvoVan.CUEPService.zmena_stavu_schvalovani_predpisu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitStavSchvalovaniPoukazuResponse
        ''' <summary>
        ''' This is another save reply of type ulozeni_dokladu_odpoved_type, under the element
        ''' ZmenaStavuSchvalovaniPredpisuOdpoved.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaStavuSchvalovaniPredpisuOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitUdajePoukazuRequest
        ''' <summary>
        ''' zmena_udaju_poukazu_dotaz_type is used only here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaUdajuPoukazuDotaz As MelvoVan.CUEPService.zmena_udaju_poukazu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitUdajePoukazuResponse
        ''' <summary>
        ''' ZmenaUdajuPoukazuOdpoved carries the shared save reply type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZmenaUdajuPoukazuOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPredpisuDleDokladuPoukazRequest
        ''' <summary>
        ''' The class name ends in Poukaz, but the field and element do not.
        ''' seznam_predpisu_dle_dokladu_dotaz_type appears only in this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuDleDokladuDotaz As MelvoVan.CUEPService.seznam_predpisu_dle_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPredpisuDleDokladuPoukazResponse
        ''' <summary>
        ''' seznam_predpisu_dle_dokladu_odpoved_type is used only by this reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuDleDokladuOdpoved As MelvoVan.CUEPService.seznam_predpisu_dle_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripravitVydejeRequest
        ''' <summary>
        ''' davka_dokladu_dotaz_type is the request type of PripravitVydeje, StahnoutVydeje and
        ''' PrevzitVydeje, so one filled object shape serves all three.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public PripravaVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripravitVydejeResponse
        ''' <summary>
        ''' The reply is the shared zprava_bez_odpoved_type, the same one that AppPing returns.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public PripravaVydejuOdpoved As MelvoVan.CUEPService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutVydejeRequest
        ''' <summary>
        ''' StazeniVydejuDotaz is the second user of davka_dokladu_dotaz_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public StazeniVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutVydejeResponse
        ''' <summary>
        ''' Unlike the other two davka_dokladu operations, this one replies with
        ''' stazeni_souboru_odpoved_type, shared with StahnoutPruvodku.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public StazeniVydejuOdpoved As MelvoVan.CUEPService.stazeni_souboru_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PrevzitVydejeRequest
        ''' <summary>
        ''' PrevzetiVydejuDotaz is the third user of davka_dokladu_dotaz_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public PrevzetiVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PrevzitVydejeResponse
        ''' <summary>
        ''' The reply is zprava_bez_odpoved_type, the same as PripravitVydeje.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public PrevzetiVydejuOdpoved As MelvoVan.CUEPService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripojitPrilohuRequest
        ''' <summary>
        ''' pripojeni_prilohy_dotaz_type is used only by this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public PripojeniPrilohyDotaz As MelvoVan.CUEPService.pripojeni_prilohy_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripojitPrilohuResponse
        ''' <summary>
        ''' pripojeni_prilohy_odpoved_type is used only by this reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public PripojeniPrilohyOdpoved As MelvoVan.CUEPService.pripojeni_prilohy_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPrilohRequest
        ''' <summary>
        ''' seznam_priloh_dotaz_type appears only here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPrilohDotaz As MelvoVan.CUEPService.seznam_priloh_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPrilohResponse
        ''' <summary>
        ''' seznam_priloh_odpoved_type appears only here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPrilohOdpoved As MelvoVan.CUEPService.seznam_priloh_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistPrilohuRequest
        ''' <summary>
        ''' nacteni_prilohy_dotaz_type serves this request and ZrusitPrilohuRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniPrilohyDotaz As MelvoVan.CUEPService.nacteni_prilohy_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistPrilohuResponse
        ''' <summary>
        ''' nacteni_prilohy_odpoved_type is used only by this reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public NacteniPrilohyOdpoved As MelvoVan.CUEPService.nacteni_prilohy_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitPrilohuRequest
        ''' <summary>
        ''' Although the field says Zruseni, its type is nacteni_prilohy_dotaz_type, the same as
        ''' NacistPrilohuRequest. Only the element name differs on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniPrilohyDotaz As MelvoVan.CUEPService.nacteni_prilohy_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitPrilohuResponse
        ''' <summary>
        ''' The reply is the shared zprava_bez_odpoved_type, so it has the same shape as the ping
        ''' reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ZruseniPrilohyOdpoved As MelvoVan.CUEPService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamKeSchvaleniRequest
        ''' <summary>
        ''' nacteni_predpisu_ke_schvaleni_epo_dotaz_type is used only by this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuKeSchvaleniDotaz As MelvoVan.CUEPService.nacteni_predpisu_ke_schvaleni_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamKeSchvaleniResponse
        ''' <summary>
        ''' nacteni_seznam_predpisu_epo_odpoved_type is shared with SeznamPoukazuZmenaResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuKeSchvaleniOdpoved As MelvoVan.CUEPService.nacteni_seznam_predpisu_epo_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ProvestSchvaleniRequest
        ''' <summary>
        ''' provedeni_schvaleni_predpisu_dotaz_type appears only here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ProvedeniSchvaleniPredpisuDotaz As MelvoVan.CUEPService.provedeni_schvaleni_predpisu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ProvestSchvaleniResponse
        ''' <summary>
        ''' This is the eighth user of ulozeni_dokladu_odpoved_type, under the element
        ''' ProvedeniSchvaleniPredpisuOdpoved.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public ProvedeniSchvaleniPredpisuOdpoved As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPoukazuZmenaRequest
        ''' <summary>
        ''' nacteni_predpisu_se_zmenou_epo_dotaz_type is used only here. The element is
        ''' SeznamPredpisuZmenaStavuDotaz, not a name built from the class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuZmenaStavuDotaz As MelvoVan.CUEPService.nacteni_predpisu_se_zmenou_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPoukazuZmenaResponse
        ''' <summary>
        ''' This reply shares its type with SeznamKeSchvaleniResponse, under a different element
        ''' name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuZmenaStavuOdpoved As MelvoVan.CUEPService.nacteni_seznam_predpisu_epo_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPoukazuSignalniKodRequest
        ''' <summary>
        ''' nacteni_predpisu_signalni_kod_epo_dotaz_type appears only in this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuSignalniKodDotaz As MelvoVan.CUEPService.nacteni_predpisu_signalni_kod_epo_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamPoukazuSignalniKodResponse
        ''' <summary>
        ''' nacteni_predpisu_signalni_kod_epo_odpoved_type appears only in this reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public SeznamPredpisuSignalniKodOdpoved As MelvoVan.CUEPService.nacteni_predpisu_signalni_kod_epo_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class OveritMnozstevniLimitRequest
        ''' <summary>
        ''' Here the field begins with OveritMnozstevniLimit, the same as the class, so the element
        ''' name matches the class prefix.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public OveritMnozstevniLimitDotaz As MelvoVan.CUEPService.overeni_mnozstevni_limit_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class OveritMnozstevniLimitResponse
        ''' <summary>
        ''' overeni_mnozstevni_limit_odpoved_type is used only by this reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public OveritMnozstevniLimitOdpoved As MelvoVan.CUEPService.overeni_mnozstevni_limit_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAppInfoRequest
        ''' <summary>
        ''' CUERLekovyZaznam also has a GetAppInfoRequest with an AppInfoDotaz field. That one has
        ''' its own type and namespace, so the two classes are unrelated despite the shared names.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public AppInfoDotaz As MelvoVan.CUEPService.app_info_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAppInfoResponse
        ''' <summary>
        ''' AppInfoOdpoved is read into the CUEPService app_info_odpoved_type, not the
        ''' CUERLekovyZaznam type of the same name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", Order:=0)>  _
        Public AppInfoOdpoved As MelvoVan.CUEPService.app_info_odpoved_type
    End Class
End Namespace
