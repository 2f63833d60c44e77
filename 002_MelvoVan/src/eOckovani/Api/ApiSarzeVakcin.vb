Imports RestSharp
Imports MelvoVan.eOckovani.Entity.SarzeVakcin


Namespace eOckovani.Api
    Public Class ApiSarzeVakcin


        'ZAKLÁDÁNÍ ŠARŽÍ - GET/vakciny/sarze/{kod}
        ''' <summary>
        ''' Získání založené šarže dle jejího kódu.
        ''' </summary>
        Public Shared Function SarzeDleKodu(request As SarzeRequest) As SarzeResponse
            Dim Response As SarzeResponse
            ' Kod is appended to the path unescaped, so it must already be a valid path segment; a
            ' Nothing request throws before any call.
            Response = Engine.Engine.RunGet(Of SarzeResponse)("/vakciny/sarze/" & request.Kod, Nothing)
            Return Response
        End Function

        'ZAKLÁDÁNÍ ŠARŽÍ - GET/vakciny/sarze
        ''' <summary>
        ''' Získání už založených šarží.
        ''' </summary>
        Public Shared Function VsechnySarze() As SarzeResponse
            Dim Response As SarzeResponse
            ' Uses the same SarzeResponse type as the single-code lookup.
            Response = Engine.Engine.RunGet(Of SarzeResponse)("/vakciny/sarze", Nothing)
            Return Response
        End Function


    End Class
End Namespace
