' Wraps each endpoint under the v1 or v2 vakcinace and Vysetreni paths in one shared function that
' builds a relative path and hands it, with the request object, to IsinEngine. Request fields are
' interpolated straight into path segments, so they must be filled before the call. The class
' keeps no state. Reads go through RunGet or RunGetFile, and writes go through RunPost or
' RunDelete with a Boolean flag that is set per endpoint.
Imports MelvoVan.Extensions
Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.Entity
Imports MelvoVan.Isin.Entity.Vakcinace

Namespace Isin.Api

    Public Class ApiVakcinace

        Public Shared Function NacistVakcinaciDleId(request As NacistVakcinaciDleIdRequest) As NacistVakcinaciDleIdResponse
            ' The Id is interpolated as it is. If it is a reference left as Nothing, VB inserts an
            ' empty string, so the path ends in a slash rather than throwing here.
            Return IsinEngine.RunGet(Of NacistVakcinaciDleIdResponse)($"v1/vakcinace/NacistVakcinaciDleId/{request.Id}", request)
        End Function

        Public Shared Function NacistVakcinacePacienta(request As NacistVakcinacePacientaRequest) As NacistVakcinacePacientaResponse
            Return IsinEngine.RunGet(Of NacistVakcinacePacientaResponse)($"v1/vakcinace/NacistVakcinacePacienta/{request.PacientId}", request)
        End Function

        Public Shared Function VytvorNeboZmenVakcinaci(request As VytvorNeboZmenVakcinaciRequest) As VytvorNeboZmenVakcinaciResponse
            ' The path carries no identifier, so which record is created or changed depends only
            ' on the request passed along with it.
            Return IsinEngine.RunPost(Of VytvorNeboZmenVakcinaciResponse)("v1/vakcinace/VytvorNeboZmenVakcinaci", request, False)
        End Function

        Public Shared Function VytvorNeboZmenDavku(request As VytvorNeboZmenDavkuRequest) As VytvorNeboZmenDavkuResponse
            Return IsinEngine.RunPost(Of VytvorNeboZmenDavkuResponse)("v1/vakcinace/VytvorNeboZmenDavku", request, False)
        End Function

        Public Shared Function SmazatDavku1(request As SmazatDavkuRequest1) As SmazatDavkuResponse1
            ' Deletes by POST on the v1 path with the Id in the path. SmazatDavku2 is the v2
            ' counterpart through RunDelete, and the numeric suffixes keep the two request types
            ' apart.
            Return IsinEngine.RunPost(Of SmazatDavkuResponse1)($"v1/vakcinace/SmazatDavku/{request.Id}", request, False)
        End Function

        Public Shared Function ZmenStavVakcinace(request As ZmenStavVakcinaceRequest) As ZmenStavVakcinaceResponse
            ' Both the Id and the target StavVakcinace go into the path, in that order. This call
            ' passes True as the flag, unlike the v1 dose writes above.
            Return IsinEngine.RunPost(Of ZmenStavVakcinaceResponse)($"v1/vakcinace/ZmenStavVakcinace/{request.Id}/{request.StavVakcinace}", request, True)
        End Function

        Public Shared Function NacistMojeOckovani(request As NacistMojeOckovaniRequest) As NacistMojeOckovaniResponse
            ' The date range becomes two path segments formatted by the ToUrlParam extension, with
            ' DatumOd first, so swapping them would send the end date in the start position.
            Return IsinEngine.RunGet(Of NacistMojeOckovaniResponse)($"v1/vakcinace/NacistMojeOckovani/{request.DatumOd.ToUrlParam}/{request.DatumDo.ToUrlParam}", request)
        End Function

        Public Shared Function NacistVakcinaceCertifikatPdf(request As NacistVakcinaceCertifikatPdfRequest) As FileResponse
            ' RunGetFile returns a FileResponse instead of deserializing a typed response.
            Return IsinEngine.RunGetFile($"v1/vakcinace/NacistVakcinaceCertifikatPdf/{request.Id}", request)
        End Function

        Public Shared Function NacistMojePacientyOckovaniCovid19(request As NacistMojePacientyOckovaniCovid19Request) As NacistMojePacientyOckovaniCovid19Response
            ' No path parameters are used, so nothing in the request shapes the URL.
            Return IsinEngine.RunGet(Of NacistMojePacientyOckovaniCovid19Response)("v1/vakcinace/NacistMojePacientyOckovaniCovid19", request)
        End Function

#Region "Covid19 pacienti"
        Public Shared Function NacistPacientyNaOckovacimSeznamu(request As NacistPacientyNaOckovacimSeznamuRequest) As NacistPacientyNaOckovacimSeznamuResponse
            Return IsinEngine.RunGet(Of NacistPacientyNaOckovacimSeznamuResponse)("v1/vakcinace/NacistPacientyNaOckovacimSeznamu", request)
        End Function

        Public Shared Function PridatNaOckovaciSeznam(request As PridatNaOckovaciSeznamRequest) As PridatNaOckovaciSeznamResponse
            ' Each list-membership write in this region puts PacientId in the path and passes True
            ' as the flag.
            Return IsinEngine.RunPost(Of PridatNaOckovaciSeznamResponse)($"v1/vakcinace/PridatNaOckovaciSeznam/{request.PacientId}", request, True)
        End Function

        Public Shared Function JeMoznePridatPacientaNaOckovaciSeznam(request As JeMoznePridatPacientaNaOckovaciSeznamRequest) As JeMoznePridatPacientaNaOckovaciSeznamResponse
            Return IsinEngine.RunGet(Of JeMoznePridatPacientaNaOckovaciSeznamResponse)($"v1/vakcinace/JeMoznePridatPacientaNaOckovaciSeznam/{request.PacientId}", request)
        End Function

        Public Shared Function OdebratPacientaZOckovacihoSeznamu(request As OdebratPacientaZOckovacihoSeznamuRequest) As OdebratPacientaZOckovacihoSeznamuResponse
            Return IsinEngine.RunPost(Of OdebratPacientaZOckovacihoSeznamuResponse)($"v1/vakcinace/OdebratPacientaZOckovacihoSeznamu/{request.PacientId}", request, True)
        End Function

        Public Shared Function ZmenitDatumPlanovanehoOckovani(request As ZmenitDatumPlanovanehoOckovaniRequest) As ZmenitDatumPlanovanehoOckovaniResponse
            Return IsinEngine.RunPost(Of ZmenitDatumPlanovanehoOckovaniResponse)($"v1/vakcinace/ZmenitDatumPlanovanehoOckovani/{request.PacientId}", request, True)
        End Function

        Public Shared Function SeznamRegistraciARezervaci(request As SeznamRegistraciARezervaciRequest) As SeznamRegistraciARezervaciResponse
            ' Unlike the other reads in this region, this list read goes through RunPost with the
            ' flag False.
            Return IsinEngine.RunPost(Of SeznamRegistraciARezervaciResponse)($"v1/vakcinace/SeznamRegistraciARezervaci/{request.PacientId}", request, False)
        End Function
#End Region


#Region "Nove API od 13. 8. 20211"
        Public Shared Function NacistDavkyPacienta(request As NacistDavkyPacientaRequest) As NacistDavkyPacientaResponse
            ' The v2 calls key the patient by CisloPacienta, not by the PacientId used above.
            Return IsinEngine.RunGet(Of NacistDavkyPacientaResponse)($"v2/vakcinace/NacistDavkyPacienta/{request.CisloPacienta}", request)
        End Function

        ''' <summary>
        ''' je to nacteni stavajici davky
        ''' </summary>
        Public Shared Function NacistDavku(request As NacistDavkuRequest) As VakcinacniDavkaResponse
            Return IsinEngine.RunGet(Of VakcinacniDavkaResponse)($"v2/vakcinace/NacistDavku/{request.Id}", request)
        End Function

        Public Shared Function VytvoritNeboZmenitDavku(request As VytvoritNeboZmenitDavkuRequest) As VakcinacniDavkaResponse
            ' Returns the same VakcinacniDavkaResponse as NacistDavku, so saved and loaded doses
            ' can be handled by the same code.
            Return IsinEngine.RunPost(Of VakcinacniDavkaResponse)("v2/vakcinace/VytvoritNeboZmenitDavku", request, False)
        End Function

        Public Shared Function SmazatDavku2(request As SmazatDavkuRequest2) As SmazatDavkuResult
            ' Sent as a DELETE with True as the flag, returning SmazatDavkuResult.
            Return IsinEngine.RunDelete(Of SmazatDavkuResult)($"v2/vakcinace/SmazatDavku/{request.Id}", request, True)
        End Function
#End Region


#Region "02. 05. 2022 - DgAri evidence"

        Public Shared Function VysetreniDgAri(request As VysetreniDgAriRequest) As VysetreniDgAriResponse
            Return IsinEngine.RunPost(Of VysetreniDgAriResponse)("v1/Vysetreni", request, False)
        End Function

        Public Shared Function SeznamDgAri(request As SeznamDgAriRequest) As SeznamDgAriResponse
            ' Icp and Pcz each follow a literal segment of the same name. DeleteDgAri puts
            ' Idvysetreni in front of this same pair.
            Return IsinEngine.RunGet(Of SeznamDgAriResponse)($"v1/Vysetreni/Seznam/icp/{request.Icp}/pcz/{request.Pcz}", request)
        End Function

        Public Shared Function DeleteDgAri(request As DeleteDgAriRequest) As VysetreniDgAriResponse
            Return IsinEngine.RunDelete(Of VysetreniDgAriResponse)($"v1/Vysetreni/{request.Idvysetreni}/icp/{request.Icp}/pcz/{request.Pcz}", request, True)
        End Function


#End Region


    End Class


End Namespace
