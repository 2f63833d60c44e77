' Loads ISIN code lists (číselníky) from the remote service. Each shared function hands IsinEngine
' one fixed relative path and a response type, and returns the value that the call yields. The
' class holds no state, so calls can come in any order. The v1 lists mostly sit under
' ciselniky/Nacti and the v2 lists directly under ciselniky. A trailing 1 or 2 on a method name
' separates the v1 and v2 variants of the same list. Only the PSČ lookup sends request data; every
' other loader passes Nothing.
Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.Entity.Ciselniky

Namespace Isin.Api

    Public Class ApiCiselniky

        ''' <summary>
        ''' Every parameterless loader has this shape: a GET on a literal path with Nothing as the
        ''' request, so moving a list to another endpoint means editing only its string.
        ''' </summary>
        Public Shared Function LoadIsinAplikacniCesty() As AplikacniCesty
            Return IsinEngine.RunGet(Of AplikacniCesty)("v1/ciselniky/Nacti/AplikacniCesty", Nothing)
        End Function

        Public Shared Function LoadIsinIcoIcp() As IcoIcp
            Return IsinEngine.RunGet(Of IcoIcp)("v1/ciselniky/Nacti/IcoIcp", Nothing)
        End Function

        Public Shared Function LoadIsinIndikace() As Indikace
            Return IsinEngine.RunGet(Of Indikace)("v1/ciselniky/Nacti/Indikace", Nothing)
        End Function


        Public Shared Function LoadIsinLek() As Entity.Ciselniky.Lek
            Return IsinEngine.RunGet(Of Lek)("v1/ciselniky/Nacti/Lek", Nothing)
        End Function

        Public Shared Function LoadIsinOckovaciLatky() As OckovaciLatky
            Return IsinEngine.RunGet(Of OckovaciLatky)("v1/ciselniky/Nacti/OckovaciLatky", Nothing)
        End Function

        Public Shared Function LoadIsinTypyOckovani() As TypyOckovani
            Return IsinEngine.RunGet(Of TypyOckovani)("v1/ciselniky/Nacti/TypyOckovani", Nothing)
        End Function

        Public Shared Function LoadIsinTypyVykonu() As TypyVykonu
            Return IsinEngine.RunGet(Of TypyVykonu)("v1/ciselniky/Nacti/TypyVykonu", Nothing)
        End Function

        ''' <summary>
        ''' Suffix 1 marks the v1 list. The v2 list from the endpoint of the same name is
        ''' LoadIsinMistoAplikace2, which has its own response type, MistoAplikace2.
        ''' </summary>
        Public Shared Function LoadIsinMistoAplikace1() As MistoAplikace1
            Return IsinEngine.RunGet(Of MistoAplikace1)("v1/ciselniky/Nacti/MistoAplikace", Nothing)
        End Function

        Public Shared Function LoadIsinZeme() As Zeme
            Return IsinEngine.RunGet(Of Zeme)("v1/ciselniky/Nacti/Zeme", Nothing)
        End Function

        ''' <summary>
        ''' This is the v1 insurer list. LoadIsinZdravotniPojistovna2 reads the v2 endpoint into the
        ''' separate ZdravotniPojistovna2 type.
        ''' </summary>
        Public Shared Function LoadIsinZdravotniPojistovna1() As ZdravotniPojistovna1
            Return IsinEngine.RunGet(Of ZdravotniPojistovna1)("v1/ciselniky/Nacti/ZdravotniPojistovna", Nothing)
        End Function

        ''' <summary>
        ''' Unlike most v1 lists, this path has no Nacti segment and names the list Diagnozy rather
        ''' than after the return type.
        ''' </summary>
        Public Shared Function LoadIsinDgAri() As DgAri
            Return IsinEngine.RunGet(Of DgAri)("v1/Ciselniky/Diagnozy", Nothing)
        End Function

        Public Shared Function LoadIsinInfo() As Info
            Return IsinEngine.RunGet(Of Info)("v1/ciselniky/Info", Nothing)
        End Function

        'V2

        Public Shared Function LoadIsinAplikacniCesta() As AplikacniCesta
            ' The v2 paths drop the Nacti segment and use singular names, such as AplikacniCesta
            ' here against AplikacniCesty in v1.
            Return IsinEngine.RunGet(Of AplikacniCesta)("v2/ciselniky/AplikacniCesta", Nothing)
        End Function

        ''' <summary>
        ''' This is the only loader with a parameter. The MestoPscRequest goes to RunGet as the
        ''' request argument instead of into the path, so the path stays the same for every lookup.
        ''' </summary>
        Public Shared Function LoadIsinMestoPsc(request As MestoPscRequest) As MestoPscResponse
            Return IsinEngine.RunGet(Of MestoPscResponse)("v2/ciselniky/MestoPsc", request)
        End Function

        Public Shared Function LoadIsinMistoAplikace2() As MistoAplikace2
            Return IsinEngine.RunGet(Of MistoAplikace2)("v2/ciselniky/MistoAplikace", Nothing)
        End Function

        Public Shared Function LoadIsinOckovaciLatka() As OckovaciLatka
            Return IsinEngine.RunGet(Of OckovaciLatka)("v2/ciselniky/OckovaciLatka", Nothing)
        End Function

        Public Shared Function LoadIsinStat() As Stat
            Return IsinEngine.RunGet(Of Stat)("v2/ciselniky/Stat", Nothing)
        End Function

        Public Shared Function LoadIsinTypVakcinace() As TypVakcinace
            Return IsinEngine.RunGet(Of TypVakcinace)("v2/ciselniky/TypVakcinace", Nothing)
        End Function

        Public Shared Function LoadIsinZdravotniPojistovna2() As ZdravotniPojistovna2
            Return IsinEngine.RunGet(Of ZdravotniPojistovna2)("v2/ciselniky/ZdravotniPojistovna", Nothing)
        End Function

        ''' <summary>
        ''' The async loaders call the same v1 paths as LoadIsinAplikacniCesty, LoadIsinIndikace and
        ''' LoadIsinOckovaciLatky and differ only by awaiting RunGetAsync, so a path change must be
        ''' made in both places.
        ''' </summary>
        Public Shared Async Function LoadIsinAplikacniCestyAsync() As Task(Of AplikacniCesty)
            Return Await IsinEngine.RunGetAsync(Of AplikacniCesty)("v1/ciselniky/Nacti/AplikacniCesty", Nothing)
        End Function

        Public Shared Async Function LoadIsinIndikaceAsync() As Task(Of Indikace)
            Return Await IsinEngine.RunGetAsync(Of Indikace)("v1/ciselniky/Nacti/Indikace", Nothing)
        End Function

        Public Shared Async Function LoadIsinOckovaciLatkyAsync() As Task(Of OckovaciLatky)
            Return Await IsinEngine.RunGetAsync(Of OckovaciLatky)("v1/ciselniky/Nacti/OckovaciLatky", Nothing)
        End Function

    End Class

End Namespace
