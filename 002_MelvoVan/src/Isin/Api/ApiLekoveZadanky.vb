' Wraps the ISIN drug-request (lékové žádanky) endpoints. Lookups are GETs whose path ends with an
' id taken from the request, while creation and application are POSTs. Each call also passes the
' whole request object to IsinEngine.
Imports MelvoVan.Extensions
Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.Entity.LekoveZadanky

Namespace Isin.Api

    Public Class ApiLekoveZadanky

        Public Shared Function ZkontrolovatPacienta(request As ZkontrolovatPacientaRequest) As ZkontrolovatPacientaResponse
            Return IsinEngine.RunGet(Of ZkontrolovatPacientaResponse)($"v1/lekovezadanky/ZkontrolovatPacienta/{request.PacientId}", request)
        End Function

        Public Shared Function VytvorZadanku(request As VytvorZadankuRequest) As VytvorZadankuResponse
            Return IsinEngine.RunPost(Of VytvorZadankuResponse)("v1/lekovezadanky/VytvorZadanku", request, False)
        End Function

        Public Shared Function NactiZadankyPacienta(request As NactiZadankyPacientaRequest) As NactiZadankyPacientaResponse
            Return IsinEngine.RunGet(Of NactiZadankyPacientaResponse)($"v1/lekovezadanky/NactiZadankyPacienta/{request.PacientId}", request)
        End Function

        Public Shared Function NactiZadankuDleId(request As NactiZadankuDleIdRequest) As NactiZadankuDleIdResponse
            Return IsinEngine.RunGet(Of NactiZadankuDleIdResponse)($"v1/lekovezadanky/NactiZadankuDleId/{request.Id}", request)
        End Function

        Public Shared Function AplikovatLek(request As AplikovatLekRequest) As AplikovatLekResponse
            ' The path carries both the Id and the application date formatted by ToUrlNoTime. This
            ' is the only call in this class that passes True as the third argument of RunPost.
            Return IsinEngine.RunPost(Of AplikovatLekResponse)($"v1/lekovezadanky/AplikovatLek/{request.Id}/{request.AplikaceDatum.ToUrlNoTime}", request, True)
        End Function

    End Class

End Namespace
