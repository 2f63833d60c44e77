Imports System.ServiceModel

Namespace CUERService

    ' Message contracts of the CUERLekar operations (Reference.4.vb): each request and response
    ' carries one body element of the erp/201704 namespace, as CUERLekarClient.vb fills and reads it.

    <MessageContract(IsWrapped:=False)>
    Partial Public Class SeznamPredpisu
        ''' <summary>
        ''' Because IsWrapped is False, no wrapper element named after the class is written, and no
        ''' Name is given here, so the body element takes the field name, SeznamPredpisuDotaz.
        ''' Renaming this field, or any other body field in these classes, renames the element on
        ''' the wire, and the service would no longer match it.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public SeznamPredpisuDotaz As seznam_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class SeznamPredpisuResponse
        ''' <summary>
        ''' Order 0 places this sole member first. A second body member added to any of these
        ''' classes needs a higher Order, and since the contract is unwrapped, that member would
        ''' appear as a second sibling element directly in the body.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public SeznamPredpisuOdpoved As seznam_predpisu_erp_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistInformaceOZrusenemVydeji
        ''' <summary>
        ''' nacteni_dokladu_dotaz_type is shared by five requests: this one,
        ''' NacistInformaceOZrusenemPredpisu, NacistPredpis, NacistVydej and StahnoutPruvodku. Only
        ''' the element name differs among them, so a change to that type alters all five at once.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniInformaceOZrusenemVydejiDotaz As nacteni_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistInformaceOZrusenemVydejiResponse
        ''' <summary>
        ''' Both cancellation lookups return nacteni_informace_o_zrusenem_dokladu_odpoved_type, here
        ''' and in NacistInformaceOZrusenemPredpisuResponse. The field name must equal the element
        ''' name the service sends for its response.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniInformaceOZrusenemVydejiOdpoved As nacteni_informace_o_zrusenem_dokladu_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class GetAppInfo
        ''' <summary>
        ''' GetAppInfo has its own request type, app_info_dotaz_type. The AppPing,
        ''' NacistCiselnikChyb and NacistVerze requests all carry zprava_bez_dotaz_type.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public AppInfoDotaz As app_info_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class GetAppInfoResponse
        ''' <summary>
        ''' The namespace string is repeated on each member rather than set once. Editing it on one
        ''' member alone moves only that element into a different namespace.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public AppInfoOdpoved As app_info_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistInformaceOZrusenemPredpisu
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniInformaceOZrusenemPredpisuDotaz As nacteni_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistInformaceOZrusenemPredpisuResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniInformaceOZrusenemPredpisuOdpoved As nacteni_informace_o_zrusenem_dokladu_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistCiselnikChyb
        ''' <summary>
        ''' CisChybDotaz, AppPingDotaz and VerzeDotaz share zprava_bez_dotaz_type, so the server
        ''' tells these three requests apart only by element name.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public CisChybDotaz As zprava_bez_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistCiselnikChybResponse
        ''' <summary>
        ''' The error-list response type is cis_chyb_verze_odpoved_type, not a type shared with the
        ''' plain version query in NacistVerzeResponse.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public CisChybOdpoved As cis_chyb_verze_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZrusitPredpis
        ''' <summary>
        ''' Cancelling takes zruseni_dokladu_dotaz_type, while creating and changing a prescription
        ''' take their own types, zalozeni_predpisu_erp_dotaz_type and
        ''' zmena_predpisu_erp_dotaz_type.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public ZruseniPredpisuDotaz As zruseni_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZrusitPredpisResponse
        ''' <summary>
        ''' ZrusitPredpis, ZalozitPredpis and ZmenitPredpis all answer with
        ''' ulozeni_dokladu_odpoved_type, so one reader of that type can handle all three results.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public ZruseniPredpisuOdpoved As ulozeni_dokladu_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistPredpis
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniPredpisuDotaz As nacteni_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistPredpisResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniPredpisuOdpoved As nacteni_predpisu_erp_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class PrevzitVydejePredepisujiciho
        ''' <summary>
        ''' davka_dokladu_dotaz_type is shared by PrevzitVydejePredepisujiciho,
        ''' PripravitVydejePredepisujiciho and StahnoutVydejePredepisujiciho, so a change to it
        ''' affects all three batch requests.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public PrevzetiVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class PrevzitVydejePredepisujicihoResponse
        ''' <summary>
        ''' zprava_bez_odpoved_type answers four operations: this one,
        ''' PripravitVydejePredepisujiciho, AppPing and AppPingZEP.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public PrevzetiVydejuPredepisujicihoOdpoved As zprava_bez_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class AppPing
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public AppPingDotaz As zprava_bez_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class AppPingResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public AppPingOdpoved As zprava_bez_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZalozitPredpis
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public ZalozeniPredpisuDotaz As zalozeni_predpisu_erp_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZalozitPredpisResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public ZalozeniPredpisuOdpoved As ulozeni_dokladu_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistVerze
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public VerzeDotaz As zprava_bez_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistVerzeResponse
        ''' <summary>
        ''' Unlike every other response here, NacistVerzeResponse carries verze_aplikace_type
        ''' directly instead of an ..._odpoved_type.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public VerzeOdpoved As verze_aplikace_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class PripravitVydejePredepisujiciho
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public PripravaVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class PripravitVydejePredepisujicihoResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public PripravaVydejuPredepisujicihoOdpoved As zprava_bez_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class SeznamVydejuPredepisujiciho
        ''' <summary>
        ''' Listing dispenses takes seznam_dokladu_pracoviste_dotaz_type, while SeznamPredpisu takes
        ''' seznam_dokladu_dotaz_type, so the two list requests cannot share one request object.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public SeznamVydejuPredepisujicihoDotaz As seznam_dokladu_pracoviste_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class SeznamVydejuPredepisujicihoResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public SeznamVydejuPredepisujicihoOdpoved As seznam_vydeju_erp_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistVydej
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniVydejeDotaz As nacteni_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class NacistVydejResponse
        ''' <summary>
        ''' NacistVydej sends the same request type as NacistPredpis but reads a different response
        ''' type, nacteni_vydeje_erp_odpoved_type.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public NacteniVydejeOdpoved As nacteni_vydeje_erp_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class AppPingZEP
        ''' <summary>
        ''' AppPingZEP is the only ping request with its own type, zprava_zep_dotaz_type, yet its
        ''' response uses the same type as AppPing.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public AppPingZEPDotaz As zprava_zep_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class AppPingZEPResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public AppPingZEPOdpoved As zprava_bez_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class StahnoutVydejePredepisujiciho
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public StazeniVydejuPredepisujicihoDotaz As davka_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class StahnoutVydejePredepisujicihoResponse
        ''' <summary>
        ''' Both downloads return stazeni_souboru_odpoved_type, even though this one takes a batch
        ''' request and StahnoutPruvodku takes a single-document request.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public StazeniVydejuPredepisujicihoOdpoved As stazeni_souboru_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class StahnoutPruvodku
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public StazeniPruvodkyDotaz As nacteni_dokladu_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class StahnoutPruvodkuResponse
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public StazeniPruvodkyOdpoved As stazeni_souboru_odpoved_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZmenitPredpis
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public ZmenaPredpisuDotaz As zmena_predpisu_erp_dotaz_type
    End Class

    <MessageContract(IsWrapped:=False)>
    Partial Public Class ZmenitPredpisResponse
        ''' <summary>
        ''' ZmenaPredpisuOdpoved uses the same type as ZalozeniPredpisuOdpoved and
        ''' ZruseniPredpisuOdpoved, so code reading the result cannot tell the three operations
        ''' apart by type alone.
        ''' </summary>
        <MessageBodyMember([Namespace]:="http://www.sukl.cz/erp/201704", Order:=0)>
        Public ZmenaPredpisuOdpoved As ulozeni_dokladu_odpoved_type
    End Class

End Namespace
