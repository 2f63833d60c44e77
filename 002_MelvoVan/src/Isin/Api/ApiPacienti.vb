Imports MelvoVan.Extensions
Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.Entity.Pacienti

Namespace Isin.Api
    ''' <summary>
    ''' Patient lookup and creation. Methods ending in 1 return the v1 response types. Methods
    ''' ending in 2 return PacientResponseV2 or VyhledaniPacientaResponse2.
    ''' </summary>
    Public Class ApiPacienti

        Public Shared Function VyhledatPacientaDleId1(request As VyhledatPacientaDleIdRequest1) As PacientResponseV1
            ' Id is the last path segment, and the request object is passed to IsinEngine as well.
            Return IsinEngine.RunGet(Of PacientResponseV1)("v1/pacienti/VyhledatPacientaDleId/" & request.Id, request)
        End Function

        Public Shared Function VyhledatPacientaDleJmenoPrijmeniRc1(request As VyhledatPacientaDleJmenoPrijmeniRcRequest1) As VyhledaniPacientaResponse1
            ' Jmeno, Prijmeni and RodneCislo become three path segments in that order, so each one
            ' must be set. An empty value would leave an empty segment between two slashes.
            Return IsinEngine.RunGet(Of VyhledaniPacientaResponse1)($"v1/pacienti/VyhledatDleJmenoPrijmeniRc/{request.Jmeno}/{request.Prijmeni}/{request.RodneCislo}", request)
        End Function

        Public Shared Function VyhledatCizinceDleCislaPojistence1(request As VyhledatCizinceDleCislaPojistenceRequest1) As VyhledaniPacientaResponse1
            ' CisloPojistence is appended as the last path segment as it stands.
            Return IsinEngine.RunGet(Of VyhledaniPacientaResponse1)("v1/pacienti/VyhledatCizinceDleCislaPojistence/" & request.CisloPojistence, request)
        End Function

        Public Shared Function VytvorPacientaCizince1(request As VytvorPacientaCizinceRequest1) As VytvorPacientaCizinceResponse1
            ' Creation posts with False as the third argument, as do the other create and update
            ' calls in this class.
            Return IsinEngine.RunPost(Of VytvorPacientaCizinceResponse1)("v1/pacienti/VytvorPacientaCizince", request, False)
        End Function

        Public Shared Function AktualizujKontaktniUdajePacienta(request As AktualizujKontaktniUdajePacientaRequest) As AktualizujKontaktniUdajePacientaResponse
            ' The path is fixed, so all contact data travels in the request object.
            Return IsinEngine.RunPost(Of AktualizujKontaktniUdajePacientaResponse)($"v1/pacienti/AktualizujKontaktniUdajePacienta", request, False)
        End Function

        ''' <summary>
        ''' Metoda vyhledá pacienta podle jeho Id.
        ''' </summary>
        ''' <param name="request">
        ''' Id - Identifikátor pacienta je 32 znaků dlouhý řetězec složený z čísel 0-9 a velkých písmen A-Z. 
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VyhledatPacientaDleId2(request As VyhledatPacientaDleIdRequest2) As PacientResponseV2
            ' Takes the same Id as VyhledatPacientaDleId1 but returns the v2 response type.
            Return IsinEngine.RunGet(Of PacientResponseV2)("v2/pacienti/VyhledatPacientaDleId/" & request.Id, request)
        End Function

        ''' <summary>
        ''' Vyhledá pacienta podle záznamu v plném registru. Všechny vstupní parametry jsou povinné.
        ''' </summary>
        ''' <param name="request">   
        ''' Jmeno - Jméno pacienta bez diakritiky (ě -> e). Maximální počet znaků: 30.
        ''' Prijmeni - Příjmení pacienta (bez diakritiky). Maximální počet znaků: 30.
        ''' RodneCislo - Pacientovo rodné číslo bez lomítka
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VyhledatPacientaDleJmenoPrijmeniRc2(request As VyhledatPacientaDleJmenoPrijmeniRcRequest2) As VyhledaniPacientaResponse2
            ' The three values form three path segments in this order. Changing the order of the
            ' placeholders changes which value the server reads as the name, surname or birth
            ' number.
            Return IsinEngine.RunGet(Of VyhledaniPacientaResponse2)($"v2/pacienti/VyhledatDleJmenoPrijmeniRc/{request.Jmeno}/{request.Prijmeni}/{request.RodneCislo}", request)
        End Function

        ''' <summary>
        ''' Vyhledá pacienty jako metoda VyhledatPacientaDleJmenoPrijmeniRc, místo rodného čísla podle data narození. 
        ''' </summary>
        ''' <param name="request">
        ''' Jmeno - Jméno pacienta bez diakritiky (ě -> e). Maximální počet znaků: 30.
        ''' Prijmeni - Příjmení pacienta (bez diakritiky). Maximální počet znaků: 30.
        ''' DatumNarozeni - Datum narození pacienta
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VyhledatPacientaDleJmenoPrijmeniDatumNarozeni2(request As VyhledatPacientaDleJmenoPrijmeniDatumNarozeniRequest2) As VyhledaniPacientaResponse2
            ' DatumNarozeni is written into the path through ToUrlParam. The application date in
            ' ApiLekoveZadanky.AplikovatLek uses ToUrlNoTime instead, so the two date forms are
            ' not interchangeable.
            Return IsinEngine.RunGet(Of VyhledaniPacientaResponse2)($"v2/pacienti/VyhledatDleJmenoPrijmeniDatumNarozeni/{request.Jmeno}/{request.Prijmeni}/{request.DatumNarozeni.ToUrlParam}", request)
        End Function

        ''' <summary>
        ''' Tato metoda vyhledá pacienty podle čísla pojištěnce bez lomítka
        ''' </summary>
        ''' <param name="request">
        ''' CisloPojistence - Pacientovo číslo pojištěnce.
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VyhledatCizinceDleCislaPojistence2(request As VyhledatCizinceDleCislaPojistenceRequest2) As VyhledaniPacientaResponse2
            ' Searches by insurance number, identity card and passport all place their single
            ' identifier straight after the method name in the path.
            Return IsinEngine.RunGet(Of VyhledaniPacientaResponse2)("v2/pacienti/VyhledatCizinceDleCislaPojistence/" & request.CisloPojistence, request)
        End Function

        ''' <summary>
        ''' Metoda je vhodná k dohledání pacientů bez rodných čísel, lze pomocí ní najít řadu nečeských občanů.
        ''' </summary>
        ''' <param name="request">
        ''' CisloObcanskehoPrukazu - Pacientovo číslo občanského průkazu.
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VyhledatDleCislaObcanskehoPrukazu2(request As VyhledatDleCislaObcanskehoPrukazuRequest2) As VyhledaniPacientaResponse2
            ' The identity card number is appended as it stands. The summary limits it to
            ' alphanumeric values, which keeps it to one path segment.
            Return IsinEngine.RunGet(Of VyhledaniPacientaResponse2)("v2/pacienti/VyhledatDleCislaObcanskehoPrukazu/" & request.CisloObcanskehoPrukazu, request)
        End Function

        ''' <summary>
        ''' Metoda je vhodná k dohledání pacientů bez rodných čísel, lze pomocí ní najít řadu nečeských občanů.
        ''' </summary>
        ''' <param name="request">
        ''' CisloPasu - Pacientovo číslo pasu.
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VyhledatDleCislaPasu2(request As VyhledatDleCislaPasuRequest2) As VyhledaniPacientaResponse2
            ' The passport number is appended as it stands, like the identity card number above.
            Return IsinEngine.RunGet(Of VyhledaniPacientaResponse2)("v2/pacienti/VyhledatDleCislaPasu/" & request.CisloPasu, request)
        End Function

        ''' <summary>
        ''' Tato metoda slouží k vytvoření pacienta s cizím číslem pojištěnce nebo pacienta bez rodného čísla
        ''' </summary>
        ''' <param name="request">
        ''' Cizinec:
        ''' Jmeno(string maxlength: 30) - Jméno pacienta bez diakritiky (ě -> e). 
        ''' Prijmeni(string maxlength: 30) - Příjmení pacienta (bez diakritiky). 
        ''' DatumNarozeni(string maxlength: 30) - Datum narození ve formátu ”rrrr-mm-dd”. 
        ''' ZpusobVytvoreniPacienta(integer) -   0 = Pacientovo rodné číslo platné v ČR 
        '''                                      1 = Pacient s cizím číslem pojištěnce nebo neplatné rodné číslo 
        '''                                      2 = Pacient bez rodného čísla (pacient vyplyne pouze je platný druh pojištění SV nebo CV, jinak vede k chybě) 
        ''' CisloPojistence(string maxlength: 30) - Pacientovo číslo pojištěnce (pouze alfanumerické hodnoty).
        ''' CisloPasu(string maxlength: 30) - Pacientovo číslo pasu (pouze alfanumerické hodnoty).
        ''' CisloObcanskehoPrukazu(string maxlength: 30) - Pokud má pacient občanský průkaz, můžete v tomto parametru uvést jeho číslo (pouze alfanumerické hodnoty).
        ''' Adresa(string maxlength: 70) - Pacientova adresa (adresa trvalého bydliště).
        ''' Mesto(string maxlength: 50) - Město/obec pacientova bydliště.
        ''' Psc(string maxlength: 5) - Pacientovo PSČ.
        ''' StatId(integer) - Identifikační číslo státu z číselníku států jako služba ApiCiselniky.LoadIsinStat. 
        ''' VZP(bool) -  true: Pokud je pacient klientem VZP. 
        '''              false: Pokud není. 
        ''' Novorozenec:
        ''' CisloPojistence(string maxlength: 30) - Pacientovo číslo pojištěnce (pouze alfanumerické hodnoty).
        ''' CisloPasu(string maxlength: 30) - Pacientovo číslo pasu (pouze alfanumerické hodnoty).
        ''' CisloObcanskehoPrukazu(string maxlength: 30)
        ''' Adresa(string maxlength: 70) - Pacientova adresa (adresa trvalého bydliště).
        ''' Mesto(string maxlength: 50) - Město/obec pacientova bydliště.
        ''' Psc(string maxlength: 5) - Pacientovo PSČ.
        ''' StatId(integer) - Identifikační číslo státu z číselníku států jako služba ApiCiselniky.LoadIsinStat. 
        ''' VZP(bool) -  true: Pokud je pacient klientem VZP. 
        '''              false: Pokud není. 
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VytvorPacientaCizince2(request As VytvorPacientaCizinceRequest2) As PacientResponseV2
            ' Returns PacientResponseV2, the same type as VyhledatPacientaDleId2, so a newly
            ' created patient can be handled like one found by Id. Which fields must be filled
            ' depends on ZpusobVytvoreniPacienta.
            Return IsinEngine.RunPost(Of PacientResponseV2)("v2/pacienti/VytvorPacientaCizince", request, False)
        End Function

        ''' <summary>
        ''' Tato metoda umožňuje uložit pacienta, který se narodil a zapsal do ISIN dříve než 1.1.1953, tedy zrodil se před vznikem systému ISIN.
        ''' Pro tento účel je umožněno ukládat pacienty, kteří mají rodné číslo s mezerou 54 v příslušnici pořadového čísla. 
        ''' </summary>
        ''' <param name="request">
        ''' Jmeno(string maxlength: 30) - Jméno pacienta bez diakritiky (ě -> e). 
        ''' Prijmeni(string maxlength: 30) - Příjmení pacienta (bez diakritiky). 
        ''' DatumNarozeni(string maxlength: 30) - Datum narození ve formátu ”rrrr-mm-dd”. 
        ''' RodneCislo(string maxlength: 13) - Platné Rodné číslo ve formátu rrmmddxxxx, e.g. 5001010843. Pro rodná čísla končící 54 viz poznámka.
        ''' CisloPojistence(string maxlength: 30) - Pacientovo číslo pojištěnce (pouze alfanumerické hodnoty).
        ''' CisloPasu(string maxlength: 30) - Pacientovo číslo pasu (pouze alfanumerické hodnoty).
        ''' CisloObcanskehoPrukazu(string maxlength: 30) - Pokud má pacient občanský průkaz, můžete v tomto parametru uvést jeho číslo (pouze alfanumerické hodnoty).
        ''' Adresa(string maxlength: 70) - Pacientova adresa (adresa trvalého bydliště).
        ''' Mesto(string maxlength: 50) - Město/obec pacientova bydliště.
        ''' Psc(string maxlength: 5) - Pacientovo PSČ.
        ''' StatId(integer) - Identifikační číslo státu z číselníku států jako služba ApiCiselniky.LoadIsinStat.
        ''' VZP(bool) -  true: Pokud je pacient klientem VZP. 
        '''              false: Pokud není. 
        ''' F54(bool) -  true: Volba z důvodu prodloužení rodného čísla mezerou 54
        '''              false: Pokud ponecháme tuNastavení false a místo čísla 0000 uvedeme 0054, vyvolá to 
        '''                     chybové hlášení o existenci pacienta. To proto, že se prohledávají uvedené atributy 
        '''                     a prohledání Jména+Příjmení+Datumu narození vede k nálezu. To je tedy nutno 
        '''                     vyhnout pomocí uvedeného nastavení true.
        ''' </param>
        ''' <returns>Response</returns>
        Public Shared Function VytvorNovorozence2(request As VytvorNovorozenceRequest2) As PacientResponseV2
            ' Posts to a v2 path with False and returns PacientResponseV2, like
            ' VytvorPacientaCizince2. F54 decides whether a birth number carrying the 54 suffix is
            ' accepted or reported as an existing patient.
            Return IsinEngine.RunPost(Of PacientResponseV2)("v2/pacienti/VytvorNovorozence", request, False)
        End Function

    End Class
End Namespace
