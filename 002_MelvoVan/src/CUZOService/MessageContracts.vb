' Message contracts of the CUZOService operations: one unwrapped body part each, under the name
' the client sets (inValue) and reads (retVal).
Option Strict Off
Option Explicit On

Namespace CUZOService

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamOckovaniRequest
        ''' <summary>
        ''' With IsWrapped false and no Name given, the field name SeznamOckovaniDotaz becomes the
        ''' local name of the body element in the cuzo namespace, so renaming the field changes the
        ''' XML sent to the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public SeznamOckovaniDotaz As MelvoVan.CUZOService.seznam_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SeznamOckovaniResponse
        ''' <summary>
        ''' The reply fills this field from an element named SeznamOckovaniOdpoved in the cuzo
        ''' namespace, so the field name and namespace must match what the service sends.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public SeznamOckovaniOdpoved As MelvoVan.CUZOService.seznam_ockovani_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistZaznamOckovaniRequest
        ''' <summary>
        ''' nacteni_dokladu_dotaz_type is also the body type of StahnoutZaznamOckovaniRequest, so
        ''' one query object can serve both reading and downloading a record; only the element name
        ''' differs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public NacteniOckovaniDotaz As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistZaznamOckovaniResponse
        ''' <summary>
        ''' The read reply has its own type, nacteni_ockovani_odpoved_type, while the download of
        ''' the same record answers with stazeni_souboru_odpoved_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public NacteniOckovaniOdpoved As MelvoVan.CUZOService.nacteni_ockovani_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripravitZaznamOckovaniRequest
        ''' <summary>
        ''' Order 0 puts this part first in the body; with a single body member declared here, the
        ''' order takes effect only if another member is added.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public PripravaOckovaniDotaz As MelvoVan.CUZOService.priprava_ockovani_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripravitZaznamOckovaniResponse
        ''' <summary>
        ''' The prepare step answers with priprava_ockovani_odpoved_type, not with
        ''' ulozeni_dokladu_odpoved_type, which the create and change replies share.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public PripravaOckovaniOdpoved As MelvoVan.CUZOService.priprava_ockovani_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitZaznamOckovaniRequest
        ''' <summary>
        ''' DebuggerStepThroughAttribute on this class makes the debugger step over its code, as it
        ''' does for every contract class here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public ZalozeniOckovaniDotaz As MelvoVan.CUZOService.zalozeni_ockovani_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZalozitZaznamOckovaniResponse
        ''' <summary>
        ''' ZalozeniOckovaniOdpoved has the same type as ZmenaOckovaniOdpoved, so code that reads
        ''' the saved-document result can serve both create and change.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public ZalozeniOckovaniOdpoved As MelvoVan.CUZOService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitZaznamOckovaniRequest
        ''' <summary>
        ''' The change request has its own type, zmena_ockovani_dotaz_type, unlike the create
        ''' request's zalozeni_ockovani_dotaz_type, even though both replies share one type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public ZmenaOckovaniDotaz As MelvoVan.CUZOService.zmena_ockovani_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZmenitZaznamOckovaniResponse
        ''' <summary>
        ''' The type matches the create reply, so on the wire the element name ZmenaOckovaniOdpoved
        ''' is what tells the two responses apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public ZmenaOckovaniOdpoved As MelvoVan.CUZOService.ulozeni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitZaznamOckovaniRequest
        ''' <summary>
        ''' The cancel request uses zruseni_dokladu_dotaz_type, a document-level type rather than
        ''' one named for vaccination, like the names of the read and download queries.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public ZruseniOckovaniDotaz As MelvoVan.CUZOService.zruseni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ZrusitZaznamOckovaniResponse
        ''' <summary>
        ''' The field is named ZruseniDokladuOdpoved, not ZruseniOckovaniOdpoved; the name fixes the
        ''' expected element, so changing it would stop the reply from binding.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public ZruseniDokladuOdpoved As MelvoVan.CUZOService.zruseni_dokladu_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistVypisProvedenehoOckovaniRequest
        ''' <summary>
        ''' vypis_provedeneho_ockovani_dotaz_type is shared with
        ''' StahnoutVypisProvedenehoOckovaniRequest, which sends it under the element
        ''' StazeniSeznamuOckovaniDotaz.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public VypisProvedenehoOckovaniDotaz As MelvoVan.CUZOService.vypis_provedeneho_ockovani_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class NacistVypisProvedenehoOckovaniResponse
        ''' <summary>
        ''' The listing reply arrives as vypis_provedeneho_ockovani_odpoved_type; its downloadable
        ''' form comes through StahnoutVypisProvedenehoOckovani as stazeni_souboru_odpoved_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public VypisProvedenehoOckovaniOdpoved As MelvoVan.CUZOService.vypis_provedeneho_ockovani_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutZaznamOckovaniRequest
        ''' <summary>
        ''' StazeniZaznamOckovaniDotaz carries the same nacteni_dokladu_dotaz_type as
        ''' NacteniOckovaniDotaz, so only the element name separates a download from a read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public StazeniZaznamOckovaniDotaz As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutZaznamOckovaniResponse
        ''' <summary>
        ''' stazeni_souboru_odpoved_type serves three downloads: the record, the
        ''' performed-vaccination listing and the batches, so changes to its handling affect all
        ''' three.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public StazeniZaznamOckovaniOdpoved As MelvoVan.CUZOService.stazeni_souboru_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutVypisProvedenehoOckovaniRequest
        ''' <summary>
        ''' The element name StazeniSeznamuOckovaniDotaz does not follow the class name
        ''' StahnoutVypisProvedenehoOckovani; because the name comes from the field, it must stay as
        ''' it stands.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public StazeniSeznamuOckovaniDotaz As MelvoVan.CUZOService.vypis_provedeneho_ockovani_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutVypisProvedenehoOckovaniResponse
        ''' <summary>
        ''' This is the second of the three replies typed stazeni_souboru_odpoved_type; only the
        ''' element StazeniSeznamuOckovaniOdpoved identifies it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public StazeniSeznamuOckovaniOdpoved As MelvoVan.CUZOService.stazeni_souboru_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripravitDavkyOckovaniRequest
        ''' <summary>
        ''' PripravitDavkyOckovaniRequest sends its body as PripravaVydejuDotaz, and
        ''' davka_dokladu_dotaz_type is shared with the download and take-over batch requests.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public PripravaVydejuDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PripravitDavkyOckovaniResponse
        ''' <summary>
        ''' The batch-preparation reply is zprava_bez_odpoved_type, the same type as the take-over
        ''' and both ping replies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public PripravaVydejuOdpoved As MelvoVan.CUZOService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutDavkyOckovaniRequest
        ''' <summary>
        ''' StazeniDavekOckovaniDotaz reuses davka_dokladu_dotaz_type, so one batch query object can
        ''' be passed in turn to prepare, download and take over.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public StazeniDavekOckovaniDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class StahnoutDavkyOckovaniResponse
        ''' <summary>
        ''' The batch download reply shares stazeni_souboru_odpoved_type with the record and listing
        ''' downloads; only StazeniDavekOckovaniOdpoved names it apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public StazeniDavekOckovaniOdpoved As MelvoVan.CUZOService.stazeni_souboru_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PrevzitDavkyOckovaniRequest
        ''' <summary>
        ''' The take-over request is the third that uses davka_dokladu_dotaz_type, under the element
        ''' PrevzetiDavekOckovaniDotaz.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public PrevzetiDavekOckovaniDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class PrevzitDavkyOckovaniResponse
        ''' <summary>
        ''' The take-over reply uses zprava_bez_odpoved_type, as the preparation reply does, so the
        ''' two look alike apart from the element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public PrevzetiDavekOckovaniOdpoved As MelvoVan.CUZOService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAppInfoRequest
        ''' <summary>
        ''' app_info_dotaz_type appears in no other contract here; this operation has request and
        ''' reply types of its own.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public AppInfoDotaz As MelvoVan.CUZOService.app_info_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAppInfoResponse
        ''' <summary>
        ''' AppInfoOdpoved is read as app_info_odpoved_type; like every other member in this file,
        ''' it lives in the cuzo namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public AppInfoOdpoved As MelvoVan.CUZOService.app_info_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingRequest
        ''' <summary>
        ''' The plain ping sends zprava_bez_dotaz_type, which no other contract here uses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public AppPingDotaz As MelvoVan.CUZOService.zprava_bez_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingResponse
        ''' <summary>
        ''' AppPingOdpoved has the same zprava_bez_odpoved_type as AppPingZEPOdpoved and the two
        ''' batch replies, so one handler can read all of them.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public AppPingOdpoved As MelvoVan.CUZOService.zprava_bez_odpoved_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingZEPRequest
        ''' <summary>
        ''' The ZEP ping differs from AppPing only in its request, which carries
        ''' zprava_zep_dotaz_type in place of zprava_bez_dotaz_type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public AppPingZEPDotaz As MelvoVan.CUZOService.zprava_zep_dotaz_type
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AppPingZEPResponse
        ''' <summary>
        ''' The ZEP ping reply shares zprava_bez_odpoved_type with AppPingOdpoved, so both pings
        ''' return the same shape of answer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", Order:=0)>  _
        Public AppPingZEPOdpoved As MelvoVan.CUZOService.zprava_bez_odpoved_type
    End Class
End Namespace
