' Maps the application's sick-leave submission record into the generated service request type for
' the RDPN1 filing, ready to send through the service client. Fill_IkreDpnPripravPodaniRdpn1
' builds the request top-down as nested objects: header, claim identifiers, insured person,
' residence address, employment, and the start of the work incapacity with its doctor, details and
' permitted outings. The header and insured person come from Fill_PozadavekHlavicka and
' Fill_Pojistenec, defined elsewhere in this partial class. Any exception during the mapping is
' logged and turns the whole result into Nothing.
Imports System.ServiceModel
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.DpnPripravPodani

Namespace Dpn

    Partial Public Class ClassDpnPripravPodani

#Region "FILL_ STRUCTURE DPN"

        ''' <summary>
        ''' The argument is only read, never assigned. Callers must check for a Nothing result,
        ''' because any failure while filling the request is caught and reported instead of being
        ''' thrown.
        ''' </summary>
        Private Shared Function Fill_IkreDpnPripravPodaniRdpn1(ByRef dpnPripravPodani As TypDpnPripravPodani) As IkreDpnPripravPodaniRdpn1Type

            Dim IkreDpnPripravPodaniRdpn1 As New IkreDpnPripravPodaniRdpn1Type
            Try

                With IkreDpnPripravPodaniRdpn1
                    ' Optional text fields throughout are copied only when Je_Text accepts the
                    ' source value. Otherwise the target member keeps its default and is not set
                    ' here.
                    If Je_Text(dpnPripravPodani.HlavickaDpn.VerzeSluzby) Then .verzeSluzby = dpnPripravPodani.HlavickaDpn.VerzeSluzby
                    .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                    ' The header object comes entirely from Fill_PozadavekHlavicka, so it replaces
                    ' the instance created on the line above.
                    .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodani.HlavickaDpn)
                    .PozadavekData = New IkrDpnPripravPodaniRdpn1VstupDataType
                    With .PozadavekData
                        .PodaniRdpn1 = New PodaniRdpn1Type
                        With .PodaniRdpn1
                            .KodSSZ = dpnPripravPodani.HlavickaDpn.KodSsz
                            ' Only the exact strings 101 to 105 and 199 select their own enum
                            ' item. Any other value, such as 106, an empty string or Nothing,
                            ' falls to Item101.
                            Select Case dpnPripravPodani.HlavickaDpn.SpravcePoj
                                Case "101" : .SpravcePojisteni = SpravcePojisteniType.Item101
                                Case "102" : .SpravcePojisteni = SpravcePojisteniType.Item102
                                Case "103" : .SpravcePojisteni = SpravcePojisteniType.Item103
                                Case "104" : .SpravcePojisteni = SpravcePojisteniType.Item104
                                Case "105" : .SpravcePojisteni = SpravcePojisteniType.Item105
                                Case "199" : .SpravcePojisteni = SpravcePojisteniType.Item199
                                Case Else : .SpravcePojisteni = SpravcePojisteniType.Item101
                            End Select
                            .CisloRozhodnuti = dpnPripravPodani.HlavickaDpn.CisloRozh
                            ' Only the exact text 1 marks a corrective submission (A). Any other
                            ' value, including A or an empty string, yields N.
                            If dpnPripravPodani.HlavickaDpn.OprPod = "1" Then
                                .OpravnePodani = PriznakType.A
                            Else
                                .OpravnePodani = PriznakType.N
                            End If
                            ' The insured person is produced by Fill_Pojistenec from the input's
                            ' person record, replacing the instance created here.
                            .Pojistenec = New PojistenecDpnType
                            .Pojistenec = Fill_Pojistenec(dpnPripravPodani.Pojistenec)
                            .AdresaMistaPobytu = New AdresaDpnType
                            ' Residence address parts are copied one by one, so a partly filled
                            ' source address gives a partly filled target with the missing parts
                            ' left unset.
                            With .AdresaMistaPobytu
                                If Je_Text(dpnPripravPodani.AdresaMistaPobytu.Uli) Then .Ulice = dpnPripravPodani.AdresaMistaPobytu.Uli
                                If Je_Text(dpnPripravPodani.AdresaMistaPobytu.CisPop) Then .CisloPopisne = dpnPripravPodani.AdresaMistaPobytu.CisPop
                                If Je_Text(dpnPripravPodani.AdresaMistaPobytu.CisOri) Then .CisloOrientacni = dpnPripravPodani.AdresaMistaPobytu.CisOri
                                If Je_Text(dpnPripravPodani.AdresaMistaPobytu.NazObce) Then .NazevObce = dpnPripravPodani.AdresaMistaPobytu.NazObce
                                If Je_Text(dpnPripravPodani.AdresaMistaPobytu.Dodat) Then .Dodatek = dpnPripravPodani.AdresaMistaPobytu.Dodat
                                If Je_Text(dpnPripravPodani.AdresaMistaPobytu.Psc) Then .PostovniSmerovaciCislo = dpnPripravPodani.AdresaMistaPobytu.Psc
                                If Je_Text(dpnPripravPodani.AdresaMistaPobytu.KodStatu) Then .KodStatu = dpnPripravPodani.AdresaMistaPobytu.KodStatu
                            End With
                            ' The employment block and its address are always created, even when
                            ' every source field is empty.
                            .Zamestnani = New IdentifikaceZamestnaniType
                            With .Zamestnani
                                If Je_Text(dpnPripravPodani.Zamestnani.IdZam) Then .IdZamestnani = dpnPripravPodani.Zamestnani.IdZam
                                If Je_Text(dpnPripravPodani.Zamestnani.Nazev) Then .Nazev = dpnPripravPodani.Zamestnani.Nazev
                                If Je_Text(dpnPripravPodani.Zamestnani.VarSym) Then .VariabilniSymbol = dpnPripravPodani.Zamestnani.VarSym
                                If Je_Text(dpnPripravPodani.Zamestnani.Profese) Then .Profese = dpnPripravPodani.Zamestnani.Profese
                                .Adresa = New AdresaDpnType
                                With .Adresa
                                    If Je_Text(dpnPripravPodani.Zamestnani.Adresa.Uli) Then .Ulice = dpnPripravPodani.Zamestnani.Adresa.Uli
                                    If Je_Text(dpnPripravPodani.Zamestnani.Adresa.CisPop) Then .CisloPopisne = dpnPripravPodani.Zamestnani.Adresa.CisPop
                                    If Je_Text(dpnPripravPodani.Zamestnani.Adresa.CisOri) Then .CisloOrientacni = dpnPripravPodani.Zamestnani.Adresa.CisOri
                                    If Je_Text(dpnPripravPodani.Zamestnani.Adresa.NazObce) Then .NazevObce = dpnPripravPodani.Zamestnani.Adresa.NazObce
                                    If Je_Text(dpnPripravPodani.Zamestnani.Adresa.Dodat) Then .Dodatek = dpnPripravPodani.Zamestnani.Adresa.Dodat
                                    If Je_Text(dpnPripravPodani.Zamestnani.Adresa.Psc) Then .PostovniSmerovaciCislo = dpnPripravPodani.Zamestnani.Adresa.Psc
                                    If Je_Text(dpnPripravPodani.Zamestnani.Adresa.KodStatu) Then .KodStatu = dpnPripravPodani.Zamestnani.Adresa.KodStatu
                                End With
                            End With
                            .PracovniNeschopnost = New PracovniNeschopnostZacatekType
                            With .PracovniNeschopnost
                                If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.DatVys) Then
                                    ' Convert.ToDateTime parses the text with the current culture.
                                    ' Text it cannot parse throws, and the outer Catch then
                                    ' discards the whole request. Formatting as yyyy-MM-dd and
                                    ' assigning back keeps only year, month and day, so any time
                                    ' of day in the input is lost.
                                    .DatumVystaveni = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostZacatek.DatVys)
                                    .DatumVystaveni = Format(.DatumVystaveni, "yyyy-MM-dd")
                                End If

                                If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.DatNesOd) Then
                                    .DatumNeschopenOd = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostZacatek.DatNesOd)
                                    .DatumNeschopenOd = Format(.DatumNeschopenOd, "yyyy-MM-dd")
                                End If

                                ' The diagnosis code is passed through as text without validation.
                                If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.Dg) Then .KodDiagnozy = dpnPripravPodani.PracovniNeschopnostZacatek.Dg
                                .LekarVystavil = New LekarType
                                ' Doctor and provider identifiers are copied individually. Any
                                ' subset may be present.
                                With .LekarVystavil
                                    If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.NazevPzs) Then .NazevPzs = dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.NazevPzs
                                    If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.IcoPzs) Then .IcoPzs = dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.IcoPzs
                                    If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.IczPzs) Then .IczPzs = dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.IczPzs
                                    If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.Icpe) Then .Icpe = dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.Icpe
                                    If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.JmeLek) Then .JmenoLekare = dpnPripravPodani.PracovniNeschopnostZacatek.LekarVystavil.JmeLek
                                End With
                                .UpresneniNeschopnosti = New UpresneniNeschopnostiType
                                With .UpresneniNeschopnosti
                                    ' The comparison ignores case, so nem or Nem also gives NEM.
                                    ' Every other value, including empty, is treated as an injury
                                    ' (URZ), so the kind of illness is always set.
                                    If UCase(dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti.NemUrz) = "NEM" Then
                                        .KodDruhuNemoci = KodDruhuNemociType.NEM
                                    Else
                                        .KodDruhuNemoci = KodDruhuNemociType.URZ
                                    End If
                                    ' UCase does not change the digit 1, so the flag is A only for
                                    ' exactly 1 and N otherwise. The Specified flag is set in both
                                    ' branches, so the flag is always sent.
                                    If UCase(dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti.PracUraz) = "1" Then
                                        .PracovniUraz = PriznakType.A
                                        .PracovniUrazSpecified = True
                                    Else
                                        .PracovniUraz = PriznakType.N
                                        .PracovniUrazSpecified = True
                                    End If
                                    ' Same rule as the work-injury flag: exactly 1 gives A,
                                    ' anything else gives N, and the flag is always marked as
                                    ' specified.
                                    If UCase(dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti.UrazJOs) = "1" Then
                                        .UrazJinaOsoba = PriznakType.A
                                        .UrazJinaOsobaSpecified = True
                                    Else
                                        .UrazJinaOsoba = PriznakType.N
                                        .UrazJinaOsobaSpecified = True
                                    End If
                                    ' Same rule again for alcohol or narcotic substances: 1 gives
                                    ' A, otherwise N, and it is always specified.
                                    If UCase(dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti.AlkOma) = "1" Then
                                        .AlkoholOmamneLatky = PriznakType.A
                                        .AlkoholOmamneLatkySpecified = True
                                    Else
                                        .AlkoholOmamneLatky = PriznakType.N
                                        .AlkoholOmamneLatkySpecified = True
                                    End If
                                End With
                                ' The whole outings block exists only when a start date for
                                ' outings is given. Without it, the end date and the daily
                                ' intervals are ignored even if filled.
                                If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.DatVychOd) Then
                                    .Vychazky = New VychazkyType
                                    With .Vychazky
                                        .DatumVychazkyOd = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.DatVychOd)
                                        .DatumVychazkyOd = Format(.DatumVychazkyOd, "yyyy-MM-dd")
                                        ' The end date is optional. DatumVychazkyDoSpecified tells
                                        ' the serializer whether to emit it, and it is set
                                        ' explicitly in both branches.
                                        If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.DatVychDo) Then
                                            .DatumVychazkyDo = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.DatVychDo)
                                            .DatumVychazkyDo = Format(.DatumVychazkyDo, "yyyy-MM-dd")
                                            .DatumVychazkyDoSpecified = True
                                        Else
                                            .DatumVychazkyDoSpecified = False
                                        End If
                                        ' ReDim with upper bound 4 makes five slots, indices 0 to
                                        ' 4. The source arrays Od_ and Do_ must also have at least
                                        ' five elements, or the indexing below throws and the
                                        ' request is discarded.
                                        ReDim .IntervalVychazek(4)
                                        For index As Integer = 0 To 4
                                            ' A slot is filled only when both its from and to
                                            ' times pass Je_Text. If only one is given, for
                                            ' example from but no to at index 2, that slot stays
                                            ' Nothing. VB's And evaluates both checks every time.
                                            If Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.VychDen.Od_(index)) And Je_Text(dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.VychDen.Do_(index)) Then
                                                .IntervalVychazek(index) = New IntervalVychazekType
                                                With .IntervalVychazek(index)
                                                    ' Times are copied as given, with no parsing or
                                                    ' ordering check between CasOd and CasDo.
                                                    .CasOd = dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.VychDen.Od_(index)
                                                    .CasDo = dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.VychDen.Do_(index)
                                                End With
                                            End If
                                        Next
                                    End With
                                End If
                            End With
                        End With
                    End With
                End With

                ' Reached only when every nested step succeeded, so the caller gets either a fully
                ' built request or Nothing.
                Return IkreDpnPripravPodaniRdpn1

            Catch ex As Exception
                ' The exception message is recorded together with the function name for diagnosis.
                ' The stack trace and exception type are not passed on.
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniRdpn1")
                Return Nothing
            End Try
        End Function

#End Region

    End Class

End Namespace
