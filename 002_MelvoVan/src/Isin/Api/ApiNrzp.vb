' Reads health-worker records from the ISIN nrzp endpoints through IsinEngine GETs.
Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.Entity.Nrzp

Namespace Isin.Api

    Public Class ApiNrzp

        Public Shared Function NactiPracovniky() As Pracovnici
            Return IsinEngine.RunGet(Of Pracovnici)("v1/nrzp/NactiPracovniky", Nothing)
        End Function

        ''' <summary>
        ''' The worker request goes to RunGet as the request argument, and the path has no id
        ''' segment.
        ''' </summary>
        Public Shared Function NactiPracovnika(pracovnikCislo As NactiPracovnikaRequest) As Pracovnik
            Return IsinEngine.RunGet(Of Pracovnik)("v1/nrzp/NactiPracovnika", pracovnikCislo)
        End Function

    End Class

End Namespace
