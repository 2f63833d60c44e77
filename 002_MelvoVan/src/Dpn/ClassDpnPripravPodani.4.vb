' Builds the submission request object from the internal TypDpnPripravPodani record, and provides
' two helpers that produce PDF documents through ClassDpnTiskDokl. Fill_IkreDpnPripravPodaniHol
' takes the header from Fill_PozadavekHlavicka and the insured person from Fill_Pojistenec. It
' then maps the issuing doctor, address change, diagnosis change, regime breach, handover,
' takeover, outings and hospitalization sections into PodaniHol. Optional sections are created
' only when their key input fields hold text according to Je_Text. Any exception is logged through
' Zapis_Chyby_do_Answer_TMP and makes the function return Nothing, so callers must test the result
' before using it.
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.DpnPripravPodani

Namespace Dpn
Partial Public Class ClassDpnPripravPodani

    ''' <summary>
    ''' The record is passed ByRef but is only read here. The result is either a fully built request
    ''' or Nothing when any step throws.
    ''' </summary>
    Private Shared Function Fill_IkreDpnPripravPodaniHol(ByRef dpnPripravPodani As TypDpnPripravPodani) As IkreDpnPripravPodaniHolType

        Fill_IkreDpnPripravPodaniHol = New IkreDpnPripravPodaniHolType
        Try
            With Fill_IkreDpnPripravPodaniHol

                ' When VerzeSluzby has no text, verzeSluzby keeps whatever default the new object
                ' was given.
                If Je_Text(dpnPripravPodani.HlavickaDpn.VerzeSluzby) Then
                    .verzeSluzby = dpnPripravPodani.HlavickaDpn.VerzeSluzby
                End If

                '-----
                '  HLAVICKA
                '-----
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                ' The header is built from HlavickaDpn by Fill_PozadavekHlavicka, and its result
                ' replaces the instance created on the previous line.
                .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodani.HlavickaDpn)

                '-----
                '  DATA
                '-----
                .PozadavekData = New IkrDpnPripravPodaniHolVstupDataType
                With .PozadavekData
                    .PodaniHol = New PodaniHolType
                    With .PodaniHol
                        .KodSSZ = dpnPripravPodani.HlavickaDpn.KodSsz
                        ' Maps the textual insurer code onto the enum. For example, "199" gives
                        ' Item199, while any unlisted value, such as "106" or an empty string,
                        ' falls back to Item101.
                        Select Case dpnPripravPodani.HlavickaDpn.SpravcePoj
                            Case "101" : .SpravcePojisteni = SpravcePojisteniType.Item101
                            Case "102" : .SpravcePojisteni = SpravcePojisteniType.Item102
                            Case "103" : .SpravcePojisteni = SpravcePojisteniType.Item103
                            Case "104" : .SpravcePojisteni = SpravcePojisteniType.Item104
                            Case "105" : .SpravcePojisteni = SpravcePojisteniType.Item105
                            Case "199" : .SpravcePojisteni = SpravcePojisteniType.Item199
                            Case Else : .SpravcePojisteni = SpravcePojisteniType.Item101
                        End Select
                        ' Unlike the optional fields, CisloRozhodnuti is copied without a Je_Text
                        ' check, so an empty value passes straight through.
                        .CisloRozhodnuti = dpnPripravPodani.HlavickaDpn.CisloRozh
                        '///
                        '--- Pojistenec
                        .Pojistenec = New PojistenecDpnType
                        ' Fill_Pojistenec returns the whole insured block, which replaces the
                        ' instance created just above.
                        .Pojistenec = Fill_Pojistenec(dpnPripravPodani.Pojistenec)
                        '///
                        '--- Lekar
                        .LekarVystavil = New LekarType
                        ' The issuing doctor block is always created. Each property is set only
                        ' when its source has text, so empty inputs leave that property at its
                        ' default rather than setting it to an empty string.
                        With .LekarVystavil
                            If Je_Text(dpnPripravPodani.HlaOseLek.LekarVystavil.NazevPzs) Then .NazevPzs = dpnPripravPodani.HlaOseLek.LekarVystavil.NazevPzs
                            If Je_Text(dpnPripravPodani.HlaOseLek.LekarVystavil.IcoPzs) Then .IcoPzs = dpnPripravPodani.HlaOseLek.LekarVystavil.IcoPzs
                            If Je_Text(dpnPripravPodani.HlaOseLek.LekarVystavil.IczPzs) Then .IczPzs = dpnPripravPodani.HlaOseLek.LekarVystavil.IczPzs
                            If Je_Text(dpnPripravPodani.HlaOseLek.LekarVystavil.Icpe) Then .Icpe = dpnPripravPodani.HlaOseLek.LekarVystavil.Icpe
                            If Je_Text(dpnPripravPodani.HlaOseLek.LekarVystavil.JmeLek) Then .JmenoLekare = dpnPripravPodani.HlaOseLek.LekarVystavil.JmeLek
                        End With
                        '///
                        '--- Zmena mista pobytu
                        If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.CisPop) And
                            Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.NazObce) And
                            Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.Psc) And
                            Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.KodStatu) Then
                            ' The address section exists only when house number, municipality,
                            ' postal code and state code all have text. The VB And operator
                            ' evaluates every Je_Text call rather than short-circuiting. Street,
                            ' orientation number and supplement stay optional within the section.
                            .ZmenaMistaPobytu = New ZmenaMistaPobytuType
                            With .ZmenaMistaPobytu
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.Uli) Then .Ulice = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.Uli
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.CisPop) Then .CisloPopisne = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.CisPop
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.CisOri) Then .CisloOrientacni = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.CisOri
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.NazObce) Then .NazevObce = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.NazObce
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.Dodat) Then .Dodatek = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.Dodat
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.Psc) Then .PostovniSmerovaciCislo = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.Psc
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.KodStatu) Then .KodStatu = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.KodStatu
                                ' The Specified flag must be set together with the value. Under
                                ' the XmlSerializer convention, a value whose Specified flag is
                                ' False is left out of the output.
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.PlatOd) Then
                                    .PlatnostOd = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.PlatOd
                                    .PlatnostOdSpecified = True
                                End If
                                ' PlatnostDo follows the same rule as PlatnostOd: it is emitted
                                ' only when its flag is set.
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.PlatDo) Then
                                    .PlatnostDo = dpnPripravPodani.HlaOseLek.ZmenaMistaPobytu.PlatDo
                                    .PlatnostDoSpecified = True
                                End If
                            End With
                        End If
                        '///
                        '--- Zmena diagnozy
                        If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaDiagnozy.DatZme) And
                            Je_Text(dpnPripravPodani.HlaOseLek.ZmenaDiagnozy.Dg) Then
                            ' The section requires both the change date and the diagnosis code, so
                            ' the inner Je_Text checks below are always true once execution gets
                            ' here.
                            .ZmenaDiagnozy = New ZmenaDiagnozyType
                            With .ZmenaDiagnozy
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaDiagnozy.DatZme) Then
                                    ' Convert.ToDateTime parses with the current culture. A string
                                    ' it cannot read throws FormatException, which the Catch turns
                                    ' into a Nothing result for the whole request.
                                    .DatumZmeny = Convert.ToDateTime(dpnPripravPodani.HlaOseLek.ZmenaDiagnozy.DatZme)
                                    ' The parsed date is reformatted as yyyy-MM-dd and assigned
                                    ' back to DatumZmeny.
                                    .DatumZmeny = Format(.DatumZmeny, "yyyy-MM-dd")
                                End If
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaDiagnozy.Dg) Then .KodDiagnozy = dpnPripravPodani.HlaOseLek.ZmenaDiagnozy.Dg
                            End With
                        End If
                        '///
                        '--- Porušení léčebného režimu
                        .PoruseniLecebnehoRezimu = New PoruseniLecebnehoRezimuType
                        With .PoruseniLecebnehoRezimu
                            ' Only the exact string "0" yields N. Anything else, including an
                            ' empty string or "2", yields A, which is the opposite default from
                            ' the takeover and outing flags below.
                            If dpnPripravPodani.HlaOseLek.PoruseniLecebnehoRezimu.PorusLecRez = "0" Then
                                .PoruseniLecebnehoRezimu = PriznakType.N
                            Else : .PoruseniLecebnehoRezimu = PriznakType.A
                            End If
                            ' The breach note is optional and is set only when it has text,
                            ' independently of the flag value.
                            If Je_Text(dpnPripravPodani.HlaOseLek.PoruseniLecebnehoRezimu.PoznPorRez) Then .PoznamkaPoruseniRezimu = dpnPripravPodani.HlaOseLek.PoruseniLecebnehoRezimu.PoznPorRez
                        End With
                        '///
                        '--- Předání do péče
                        .PredaniDoPece = New PredaniDoPeceType
                        With .PredaniDoPece
                            ' As with the breach flag, only "0" means N here, so a missing value
                            ' marks the handover as A.
                            If dpnPripravPodani.HlaOseLek.PredaniDoPece.PredDoPece = "0" Then
                                .PredaniDoPece = PriznakType.N
                            Else
                                .PredaniDoPece = PriznakType.A
                            End If
                            ' The handover date is optional. When it is present,
                            ' DatumZmenySpecified makes it appear in the serialized request.
                            If Je_Text(dpnPripravPodani.HlaOseLek.PredaniDoPece.DatZme) Then
                                .DatumZmeny = Convert.ToDateTime(dpnPripravPodani.HlaOseLek.PredaniDoPece.DatZme)
                                .DatumZmeny = Format(.DatumZmeny, "yyyy-MM-dd")
                                .DatumZmenySpecified = True
                            End If
                        End With
                        '///
                        '--- Převzetí do péče
                        .PrevzetiDoPece = New PrevzetiDoPeceType
                        With .PrevzetiDoPece
                            ' The comparison is reversed here: only "1" yields A, and "0", empty
                            ' or any other value yields N.
                            If dpnPripravPodani.HlaOseLek.PrevzetiDoPece.PrevDoPece = "1" Then
                                .PrevzetiDoPece = PriznakType.A
                            Else
                                .PrevzetiDoPece = PriznakType.N
                            End If
                            If Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.DatZme) Then
                                .DatumZmeny = Convert.ToDateTime(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.DatZme)
                                .DatumZmeny = Format(.DatumZmeny, "yyyy-MM-dd")
                                .DatumZmenySpecified = True
                            End If
                            ' The handing-over doctor is included only when both Icpe and JmeLek
                            ' have text. The name fields of the PZS and the identifiers are then
                            ' copied individually if present.
                            If Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.Icpe) And
                                Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.JmeLek) Then
                                .LekarPredal = New LekarType
                                With .LekarPredal
                                    If Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.NazevPzs) Then .NazevPzs = dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.NazevPzs
                                    If Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.IcoPzs) Then .IcoPzs = dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.IcoPzs
                                    If Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.IczPzs) Then .IczPzs = dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.IczPzs
                                    If Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.Icpe) Then .Icpe = dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.Icpe
                                    If Je_Text(dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.JmeLek) Then .JmenoLekare = dpnPripravPodani.HlaOseLek.PrevzetiDoPece.LekarPredal.JmeLek
                                End With
                            End If
                        End With
                        '///
                        '--- Změna vycházek
                        If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.DatVychOd) Then
                            ' The outings section is created only when DatVychOd has text. Without
                            ' a start date, nothing from ZmenaVychazek, including the three flags,
                            ' reaches the request.
                            .ZmenaVychazek = New ZmenaVychazekType
                            With .ZmenaVychazek
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.DatVychOd) Then
                                    .DatumVychazkyOd = Convert.ToDateTime(dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.DatVychOd)
                                    .DatumVychazkyOd = Format(.DatumVychazkyOd, "yyyy-MM-dd")
                                    ' The end date DatVychDo is optional and gets its own
                                    ' Specified flag in the next block.
                                    .DatumVychazkyOdSpecified = True
                                End If
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.DatVychDo) Then
                                    .DatumVychazkyDo = Convert.ToDateTime(dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.DatVychDo)
                                    .DatumVychazkyDo = Format(.DatumVychazkyDo, "yyyy-MM-dd")
                                    .DatumVychazkyDoSpecified = True
                                End If
                                '--- intervaly
                                .IntervalVychazek = New IntervalVychazekType(4) {}
                                ' The array has five slots, from index 0 to index 4. A slot is
                                ' filled only when both Od_(i) and Do_(i) have text; otherwise it
                                ' stays Nothing, so filled intervals need not be contiguous. Od_
                                ' and Do_ must expose at least five entries, or the index error is
                                ' caught and the request becomes Nothing.
                                For i As Integer = 0 To 4
                                    If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.VychDen.Od_(i)) And
                                        Je_Text(dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.VychDen.Do_(i)) Then
                                        .IntervalVychazek(i) = New IntervalVychazekType
                                        With .IntervalVychazek(i)
                                            ' CasOd and CasDo are copied as given, without the
                                            ' date parsing used for the day fields.
                                            .CasOd = dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.VychDen.Od_(i)
                                            .CasDo = dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.VychDen.Do_(i)
                                        End With
                                    End If
                                Next

                                ' Each of the three outing flags maps "1" to A and every other
                                ' value, including empty, to N.
                                If dpnPripravPodani.HlaOseLek.ZmenaVychazek.PovolVych = "1" Then
                                    .PovoleniVychazek = PriznakType.A
                                Else
                                    .PovoleniVychazek = PriznakType.N
                                End If
                                ' ZruseniVychazek is evaluated independently of PovoleniVychazek,
                                ' so both can come out as A if both inputs are "1".
                                If dpnPripravPodani.HlaOseLek.ZmenaVychazek.ZrusVych = "1" Then
                                    .ZruseniVychazek = PriznakType.A
                                Else
                                    .ZruseniVychazek = PriznakType.N
                                End If

                                ' IndividualniVychazky uses the same "1"-only rule as the two
                                ' flags above.
                                If dpnPripravPodani.HlaOseLek.ZmenaVychazek.IndVych = "1" Then
                                    .IndividualniVychazky = PriznakType.A
                                Else
                                    .IndividualniVychazky = PriznakType.N
                                End If
                            End With
                        End If
                        '///
                        '--- Změna hospitalizace
                        If dpnPripravPodani.HlaOseLek.ZmenaHospitalizace.ZmenaHosp = "1" Then
                            ' The hospitalization section is added only when ZmenaHosp is exactly
                            ' "1". Dates filled in without that flag are ignored.
                            .ZmenaHospitalizace = New ZmenaHospitalizaceType
                            With .ZmenaHospitalizace
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaHospitalizace.HospOd) Then
                                    ' HospitalizaceOd has no Specified flag in this code; only
                                    ' HospitalizaceDo sets one below.
                                    .HospitalizaceOd = Convert.ToDateTime(dpnPripravPodani.HlaOseLek.ZmenaHospitalizace.HospOd)
                                    .HospitalizaceOd = Format(.HospitalizaceOd, "yyyy-MM-dd")
                                End If
                                If Je_Text(dpnPripravPodani.HlaOseLek.ZmenaHospitalizace.HospDo) Then
                                    .HospitalizaceDo = Convert.ToDateTime(dpnPripravPodani.HlaOseLek.ZmenaHospitalizace.HospDo)
                                    .HospitalizaceDo = Format(.HospitalizaceDo, "yyyy-MM-dd")
                                    .HospitalizaceDoSpecified = True
                                End If
                            End With
                        End If
                        '///
                    End With '.PodaniHol 
                End With '.PozadavekData
            End With 'Fill_IkreDpnPripravPodaniHol
            '///

        Catch ex As Exception
            ' The exception message is recorded together with the function name so the answer file
            ' shows where the build failed.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniHol")
            ' Returning Nothing discards any partially filled request, so no half-built object
            ' reaches the caller.
            Fill_IkreDpnPripravPodaniHol = Nothing
        End Try

    End Function

    ''' <summary>
    ''' A new ClassDpnTiskDokl is created for each call. Pis_PrintOk is reported only when
    ''' CreateRdpn2PdfFile returns True, and a False result produces no output from this method.
    ''' </summary>
    Private Shared Sub Create_Rdpn2PdfFile(ByRef dpnPripravPodani As TypDpnPripravPodani)

        Dim tisk As New ClassDpnTiskDokl

        If tisk.CreateRdpn2PdfFile(dpnPripravPodani) Then
            Pis_PrintOk()
        End If

    End Sub

    ''' <summary>
    ''' This mirrors Create_Rdpn2PdfFile but calls CreatePtdpnPdfFile. Success is signalled through
    ''' Pis_PrintOk, and failure is left silent here.
    ''' </summary>
    Private Shared Sub Create_PtdpnPdfFile(ByRef dpnPripravPodani As TypDpnPripravPodani)

        Dim tisk As New ClassDpnTiskDokl

        If tisk.CreatePtdpnPdfFile(dpnPripravPodani) Then
            Pis_PrintOk()
        End If

    End Sub


End Class
End Namespace
