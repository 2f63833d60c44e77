' Builds the request object for a service that starts an application, whose region label refers to
' a stay abroad, by copying fields from a TypDpnPripravPodaniZol input into the Ikre type tree.
' The header comes from Fill_PozadavekHlavicka and the insured person from Fill_Pojistenec. The
' requesting doctor, dates, reason, attachments and address are filled inline. Most text fields
' are copied only when Je_Text returns True for them, so the other target fields keep their
' defaults. On any exception the error is passed to Zapis_Chyby_do_Answer_TMP and Nothing is
' returned, so callers must test the result for Nothing.
Imports System.Security.Cryptography.Pkcs
Imports MelvoVan.Common
Imports MelvoVan.DpnPripravPodani
Imports MelvoVan.Dpn.ClassDpnPorizeniPlat
Imports MelvoVan.Dpn.ClassDpnStornoDokladu
Imports MelvoVan.Dpn.ClassDpnAvizoZamestnavatele
Imports MelvoVan.Dpn.ClassDpnPrehledOsobAvizoPoj
Imports System.Xml.Serialization
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDataZEKO
Imports MelvoVan.SPIS.Spis
Imports MelvoVan.DpnDotaz
Imports MelvoVan.DpnStornoDokladu
Imports MelvoVan.DpnPorizeniAPlatba
Imports MelvoVan.DpnAvizoZamest
Imports MelvoVan.DpnPrehledOsobAvizoPoj
Imports MelvoVan.eNeschopenka

Namespace Dpn
Partial Public Class ClassDpnPripravPodani
#Region "FUNKCE PRO VYPLNENI služby Zahájení_podání_žádosti_o_NPN (ZAHRANICI_POBYT)"
    Private Shared Function Fill_IkreDpnPripravPodaniZpnpus(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol) As IkreDpnPripravPodaniZpnpusType
        Dim IKRE As New IkreDpnPripravPodaniZpnpusType
        Try
            With IKRE
                ' verzeSluzby is left unset when the version text fails the Je_Text check.
                If Je_Text(dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby) Then .verzeSluzby = dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                ' The header is built by the shared helper from HlavickaDpn alone, so the header
                ' is filled the same way as in the other services that use this helper.
                .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodaniZol.HlavickaDpn)
                .PozadavekData = New IkrDpnPripravPodaniZpnpusVstupDataType
                With .PozadavekData
                    .PodaniZpnpus = New PodaniZpnpusType
                    With .PodaniZpnpus
                        .KodSSZ = dpnPripravPodaniZol.HlavickaDpn.KodSsz
                        ' Maps the insurer code string onto the enum. Any value other than the six
                        ' listed, including an empty string, falls to Item101; for example "107"
                        ' becomes Item101.
                        Select Case dpnPripravPodaniZol.HlavickaDpn.SpravcePoj
                            Case "101"
                                .SpravcePojisteni = SpravcePojisteniType.Item101
                            Case "102"
                                .SpravcePojisteni = SpravcePojisteniType.Item102
                            Case "103"
                                .SpravcePojisteni = SpravcePojisteniType.Item103
                            Case "104"
                                .SpravcePojisteni = SpravcePojisteniType.Item104
                            Case "105"
                                .SpravcePojisteni = SpravcePojisteniType.Item105
                            Case "199"
                                .SpravcePojisteni = SpravcePojisteniType.Item199
                            Case Else
                                .SpravcePojisteni = SpravcePojisteniType.Item101
                        End Select
                        .CisloRozhodnuti = dpnPripravPodaniZol.HlavickaDpn.CisloRozh

                        .Pojistenec = New PojistenecDpnType
                        ' The insured person block is produced by Fill_Pojistenec from the input's
                        ' Pojistenec part.
                        .Pojistenec = Fill_Pojistenec(dpnPripravPodaniZol.Pojistenec)

                        .LekarZazadal = New LekarType
                        ' Each doctor field is copied only when it passes Je_Text, so a missing
                        ' IČZ or name stays unset on the request.
                        With .LekarZazadal
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs) Then .NazevPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs) Then .IcoPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs) Then .IczPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe) Then .Icpe = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek) Then .JmenoLekare = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek
                        End With

                        ' Convert.ToDateTime parses by the current culture and throws on text it
                        ' cannot read. That exception is caught below, and the method then returns
                        ' Nothing.
                        If Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni) Then
                            .DatumVystaveni = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni)
                            ' Formatting to yyyy-MM-dd and parsing back drops the time part; for
                            ' example 5.3.2024 14:30 becomes 2024-03-05 00:00.
                            .DatumVystaveni = CDate(Format(.DatumVystaveni, "yyyy-MM-dd"))
                        End If

                        If Je_Text(dpnPripravPodaniZol.VstupDataZol.DuvodZadosti) Then .DuvodZadosti = dpnPripravPodaniZol.VstupDataZol.DuvodZadosti
                        ' The attachment count drives the array size. When MyCInt gives zero or
                        ' less, Priloha stays unset.
                        If MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) > 0 Then
                            ReDim .Priloha(MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1)
                            ' Reads input attachment q for each index. If the input holds fewer
                            ' entries than PocetPriloh states, the index fails and the whole
                            ' method returns Nothing.
                            For q As Integer = 0 To MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1
                                .Priloha(q) = New PrilohaZadostiType
                                With .Priloha(q)
                                    ' Codes 0, 1 and 2 map to medical report, discharge report and
                                    ' other. Any other code leaves DruhPrilohy unassigned.
                                    Select Case MyCInt(dpnPripravPodaniZol.VstupDataZol.Priloha(q).DruhPrilohy)
                                        Case 0
                                            .DruhPrilohy = DruhPrilohyType.LEKARSKA_ZPRAVA
                                        Case 1
                                            .DruhPrilohy = DruhPrilohyType.PROPOUSTECI_ZPRAVA
                                        Case 2
                                            .DruhPrilohy = DruhPrilohyType.JINA
                                    End Select
                                    If Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(q).NazevPrilohy) Then .Nazev = dpnPripravPodaniZol.VstupDataZol.Priloha(q).NazevPrilohy
                                    .Soubor = New PrilohaZadostiTypeSoubor
                                    With .Soubor
                                        If Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(q).NazevSouboru) Then .nazevSouboru = dpnPripravPodaniZol.VstupDataZol.Priloha(q).NazevSouboru
                                        ' Unlike the other fields, the file content is copied
                                        ' without a Je_Text check.
                                        .Value = dpnPripravPodaniZol.VstupDataZol.Priloha(q).ValueSouboru
                                    End With
                                End With
                            Next
                        End If

                        ' The stay period start and end get the same parse-then-truncate treatment
                        ' as the issue date. Nothing here checks that the start precedes the end.
                        If Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumPobytuOd) Then
                            .DatumPobytuOd = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumPobytuOd)
                            .DatumPobytuOd = CDate(Format(.DatumPobytuOd, "yyyy-MM-dd"))
                        End If
                        If Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumPobytuDo) Then
                            .DatumPobytuDo = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumPobytuDo)
                            .DatumPobytuDo = CDate(Format(.DatumPobytuDo, "yyyy-MM-dd"))
                        End If

                        ' The address parts are each copied only when they pass Je_Text, so a
                        ' partial address is sent with the missing parts unset.
                        .Adresa = New AdresaDpnZahrType
                        With .Adresa
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.Adresa.Uli) Then .Ulice = dpnPripravPodaniZol.VstupDataZol.Adresa.Uli
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.Adresa.CisPop) Then .CisloPopisne = dpnPripravPodaniZol.VstupDataZol.Adresa.CisPop
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.Adresa.CisOri) Then .CisloOrientacni = dpnPripravPodaniZol.VstupDataZol.Adresa.CisOri
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.Adresa.NazObce) Then .NazevObce = dpnPripravPodaniZol.VstupDataZol.Adresa.NazObce
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.Adresa.Dodat) Then .Dodatek = dpnPripravPodaniZol.VstupDataZol.Adresa.Dodat
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.Adresa.Psc) Then .PostovniSmerovaciCislo = dpnPripravPodaniZol.VstupDataZol.Adresa.Psc
                            If Je_Text(dpnPripravPodaniZol.VstupDataZol.Adresa.KodStatu) Then .KodStatu = dpnPripravPodaniZol.VstupDataZol.Adresa.KodStatu
                        End With
                    End With
                End With
            End With
            ' Reached only when every nested block was built without an exception.
            Return IKRE
        Catch ex As Exception
            ' The function name is passed with the message so the logged error shows which builder
            ' failed.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniZpnpus")
            Return Nothing
        End Try
    End Function
#End Region


End Class
End Namespace
