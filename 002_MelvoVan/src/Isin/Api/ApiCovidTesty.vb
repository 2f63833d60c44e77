Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.Entity.CovidTesty

Namespace Isin.Api

    ''' <summary>
    ''' Thin wrappers over IsinEngine for the COVID test endpoints. Each call blocks until
    ''' IsinEngine returns, then hands back the typed response.
    ''' </summary>
    Public Class ApiCovidTesty

        ''' <summary>
        ''' Tato metoda slouží pro načtení detailů o pacientovi.
        ''' Jako vstupní parametr je jednoduše pacientovo Id, pokud ale není známé, je nutné pacienta podle identifikačních údajů najít v ISIN.
        ''' </summary>
        Public Shared Function NacistDetailyPacienta(request As NacistDetailyPacientaRequest) As NacistDetailyPacientaResponse
            ' PacientId becomes the last path segment, so it must be set before the call. The
            ' whole request object is passed to IsinEngine as well.
            Return IsinEngine.RunGet(Of NacistDetailyPacientaResponse)("v1/covidtesty/NacistDetailyPacienta/" & request.PacientId, request)
        End Function

        ''' <summary>
        ''' Tato metoda vyhledá žádanku.
        ''' Následně je možné pomocí metody Zapsat zadanku vytvořit nový covid test.
        ''' </summary>
        Public Shared Function VyhledatZadanku(request As VyhledatZadankuRequest) As VyhledatZadankuResponse
            Return IsinEngine.RunGet(Of VyhledatZadankuResponse)("v1/covidtesty/VyhledatZadanku/" & request.CisloZadanky, request)
        End Function

        ''' <summary>
        ''' Tato metoda řeší kromě zápisu covidního testu i registraci žádanky.
        ''' </summary>
        Public Shared Function ZapsatZadanku(request As ZapsatZadankuRequest) As ZapsatZadankuResponse
            ' This is the only post in this class. The path keeps its trailing slash.
            Return IsinEngine.RunPost(Of ZapsatZadankuResponse)("v1/covidtesty/ZapsatZadanku/", request, False)
        End Function

    End Class

End Namespace
