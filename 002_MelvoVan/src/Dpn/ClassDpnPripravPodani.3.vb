' Builds the two request objects for the DPN submission-preparation service from the program's
' internal TypDpnPripravPodani structure: one for an RDPN3 submission and one for a PTDPN
' submission. Both functions follow the same path. They copy the service version, build the
' request header through Fill_PozadavekHlavicka, fill the insured person through Fill_Pojistenec,
' and then fill the submission-specific body. Fields guarded by ClassFce.Je_Text are copied only
' when it returns True, so other values leave the generated property at its default, and date
' strings are parsed and reformatted as yyyy-MM-dd. Any exception is recorded through
' ClassFce.Zapis_Chyby_do_Answer_TMP and the function returns Nothing, so callers must test the
' result before using it.
Imports MelvoVan.Common
Imports MelvoVan.Answer

Imports MelvoVan.Dpn.Options
Imports MelvoVan.Dpn.Answer


Namespace Dpn
Partial Public Class ClassDpnPripravPodani


#Region "Funkce - plneni Type"

    ''' <summary>
    ''' Maps the input to an RDPN3 request. This body carries the header codes, the
    ''' corrective-submission flag, the insured person, the residence address, the employment with
    ''' its own address, and both the start and end parts of the incapacity. The parameter is only
    ''' read, never reassigned, although it is passed ByRef.
    ''' </summary>
    Private Shared Function Fill_IkreDpnPripravPodaniRdpn3(ByRef dpnPripravPodani As MelvoVan.Dpn.ClassDpnPripravPodani.TypDpnPripravPodani) _
                                                                                     As DpnPripravPodani.IkreDpnPripravPodaniRdpn3Type

        ' The result object is created before the Try, so the With blocks below fill it in place,
        ' and it is returned only if every step succeeds.
        Dim dpnPripravPodaniRdpn3VstupData As New DpnPripravPodani.IkreDpnPripravPodaniRdpn3Type

        ' Any failure inside this block abandons the partly filled object. That includes an
        ' unparsable date or a nested input object that is Nothing.
        Try

            With dpnPripravPodaniRdpn3VstupData

                'Verze sluzby
                If ClassFce.Je_Text(dpnPripravPodani.HlavickaDpn.VerzeSluzby) = True Then
                    ' The version is copied only when Je_Text accepts it. Otherwise verzeSluzby
                    ' keeps whatever default the generated type gives it.
                    .verzeSluzby = dpnPripravPodani.HlavickaDpn.VerzeSluzby
                End If

                'Hlavicka Pozadavku
                .PozadavekHlavicka = New DpnPripravPodani.IkreDpnPozadavekHlavickaType
                ' The header is produced by the shared helper from the same HlavickaDpn block that
                ' the PTDPN function uses. Both request kinds therefore get identical headers for
                ' the same input.
                .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodani.HlavickaDpn)

                'Vstupni data Pozadavku
                .PozadavekData = New DpnPripravPodani.IkrDpnPripravPodaniRdpn3VstupDataType
                With .PozadavekData

                    .PodaniRdpn3 = New DpnPripravPodani.PodaniRdpn3Type
                    With .PodaniRdpn3

                        ' KodSSZ is copied without a Je_Text check, so an empty or missing value
                        ' passes straight into the request.
                        .KodSSZ = dpnPripravPodani.HlavickaDpn.KodSsz

                        ' Maps the text code to the generated enumeration. For example, "103"
                        ' becomes Item103, and any unlisted code such as "106", an empty string or
                        ' a value with spaces falls to Case Else.
                        Select Case dpnPripravPodani.HlavickaDpn.SpravcePoj
                            Case "101" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item101
                            Case "102" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item102
                            Case "103" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item103
                            Case "104" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item104
                            Case "105" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item105
                            Case "199" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item199
                            ' Unknown codes fall back to Item101 rather than failing. A bad input
                            ' value is therefore sent as 101 without any error being recorded.
                            Case Else : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item101

                        End Select

                        ' CisloRozhodnuti is copied unconditionally, like KodSSZ above.
                        .CisloRozhodnuti = dpnPripravPodani.HlavickaDpn.CisloRozh
                        ' Only the exact text "1" marks a corrective submission (A). Every other
                        ' value, including an empty string, "0" or "A", produces N.
                        If dpnPripravPodani.HlavickaDpn.OprPod = "1" Then
                            .OpravnePodani = MelvoVan.DpnPripravPodani.PriznakType.A
                        Else
                            .OpravnePodani = MelvoVan.DpnPripravPodani.PriznakType.N
                        End If
                        'Pojistenec
                        .Pojistenec = New DpnPripravPodani.PojistenecDpnType
                        ' Insured-person data is delegated to the shared Fill_Pojistenec helper,
                        ' which the PTDPN function also uses.
                        .Pojistenec = Fill_Pojistenec(dpnPripravPodani.Pojistenec)

                        'Adresa mista pobytu
                        .AdresaMistaPobytu = New DpnPripravPodani.AdresaDpnType
                        ' Each residence-address part is copied independently. A missing street
                        ' therefore still lets the house number, town, postcode and country code
                        ' through when they are present.
                        With .AdresaMistaPobytu

                            ' The same Je_Text guard pattern repeats for every address part below.
                            ' Each target property stays unset unless its source text is accepted.
                            If ClassFce.Je_Text(dpnPripravPodani.AdresaMistaPobytu.Uli) = True Then
                                .Ulice = dpnPripravPodani.AdresaMistaPobytu.Uli
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.AdresaMistaPobytu.CisPop) = True Then
                                .CisloPopisne = dpnPripravPodani.AdresaMistaPobytu.CisPop
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.AdresaMistaPobytu.CisOri) = True Then
                                .CisloOrientacni = dpnPripravPodani.AdresaMistaPobytu.CisOri
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.AdresaMistaPobytu.NazObce) = True Then
                                .NazevObce = dpnPripravPodani.AdresaMistaPobytu.NazObce
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.AdresaMistaPobytu.Dodat) = True Then
                                .Dodatek = dpnPripravPodani.AdresaMistaPobytu.Dodat
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.AdresaMistaPobytu.Psc) = True Then
                                .PostovniSmerovaciCislo = dpnPripravPodani.AdresaMistaPobytu.Psc
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.AdresaMistaPobytu.KodStatu) = True Then
                                .KodStatu = dpnPripravPodani.AdresaMistaPobytu.KodStatu
                            End If

                        End With

                        'Zamestnani
                        .Zamestnani = New DpnPripravPodani.IdentifikaceZamestnaniType
                        ' The employment block copies the identifier, name, variable symbol and
                        ' profession under the same Je_Text rule, and then builds a nested
                        ' address.
                        With .Zamestnani

                            If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.IdZam) = True Then
                                .IdZamestnani = dpnPripravPodani.Zamestnani.IdZam
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Nazev) = True Then
                                .Nazev = dpnPripravPodani.Zamestnani.Nazev
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.VarSym) = True Then
                                .VariabilniSymbol = dpnPripravPodani.Zamestnani.VarSym
                            End If
                            If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Profese) = True Then
                                .Profese = dpnPripravPodani.Zamestnani.Profese
                            End If
                            ' The employer address is filled field by field exactly like the
                            ' residence address above, but from Zamestnani.Adresa. Dpn input with
                            ' no employer address object would raise an exception here and end in
                            ' the Catch.
                            .Adresa = New DpnPripravPodani.AdresaDpnType
                            With .Adresa

                                If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Adresa.Uli) = True Then
                                    .Ulice = dpnPripravPodani.Zamestnani.Adresa.Uli
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Adresa.CisPop) = True Then
                                    .CisloPopisne = dpnPripravPodani.Zamestnani.Adresa.CisPop
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Adresa.CisOri) = True Then
                                    .CisloOrientacni = dpnPripravPodani.Zamestnani.Adresa.CisOri
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Adresa.NazObce) = True Then
                                    .NazevObce = dpnPripravPodani.Zamestnani.Adresa.NazObce
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Adresa.Dodat) = True Then
                                    .Dodatek = dpnPripravPodani.Zamestnani.Adresa.Dodat
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Adresa.Psc) = True Then
                                    .PostovniSmerovaciCislo = dpnPripravPodani.Zamestnani.Adresa.Psc
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.Zamestnani.Adresa.KodStatu) = True Then
                                    .KodStatu = dpnPripravPodani.Zamestnani.Adresa.KodStatu
                                End If

                            End With
                        End With

                        'DATA PracovniNeschopnost
                        .PracovniNeschopnost = New DpnPripravPodani.PracovniNeschopnostUkonceniType
                        ' Fills the incapacity block with both its start data (issue date, start
                        ' date, diagnosis, issuing doctor) and its end data (end issue date, end
                        ' date, final diagnosis, deciding doctor).
                        With .PracovniNeschopnost

                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.DatVys) = True Then
                                ' Convert.ToDateTime parses the string using the current culture.
                                ' Text it cannot parse throws, which sends the whole function to
                                ' the Catch and returns Nothing.
                                .DatumVystaveni = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostUkonceni.DatVys)
                                ' The parsed value is passed through Format with the pattern
                                ' yyyy-MM-dd, giving four-digit year, two-digit month and
                                ' two-digit day. That result is assigned back to the same
                                ' property.
                                .DatumVystaveni = Microsoft.VisualBasic.Format(.DatumVystaveni, "yyyy-MM-dd")
                            End If

                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.DatNesOd) = True Then
                                .DatumNeschopenOd = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostUkonceni.DatNesOd)
                                .DatumNeschopenOd = Microsoft.VisualBasic.Format(.DatumNeschopenOd, "yyyy-MM-dd")
                            End If

                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.Dg) = True Then
                                .KodDiagnozy = dpnPripravPodani.PracovniNeschopnostUkonceni.Dg
                            End If

                            ' The issuing doctor's facility name, identifiers and doctor name are
                            ' each copied only when Je_Text accepts them.
                            .LekarVystavil = New DpnPripravPodani.LekarType
                            With .LekarVystavil
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.NazevPzs) = True Then
                                    .NazevPzs = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.NazevPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.IcoPzs) = True Then
                                    .IcoPzs = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.IcoPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.IczPzs) = True Then
                                    .IczPzs = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.IczPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.Icpe) = True Then
                                    .Icpe = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.Icpe
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.JmeLek) = True Then
                                    .JmenoLekare = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarVystavil.JmeLek
                                End If
                            End With

                            'Upresneni neschopnosti
                            .UpresneniNeschopnosti = New DpnPripravPodani.UpresneniNeschopnostiType
                            With .UpresneniNeschopnosti

                                ' The comparison is case-insensitive, so "nem" or "Nem" give NEM.
                                ' Any other value, including an empty string, yields URZ.
                                If UCase(dpnPripravPodani.PracovniNeschopnostUkonceni.UpresneniNeschopnosti.NemUrz) = "NEM" Then
                                    .KodDruhuNemoci = MelvoVan.DpnPripravPodani.KodDruhuNemociType.NEM
                                Else
                                    .KodDruhuNemoci = MelvoVan.DpnPripravPodani.KodDruhuNemociType.URZ
                                End If

                                ' These three flags are read from the PracovniNeschopnostZacatek
                                ' block, whereas the disease kind above and the rest of this body
                                ' come from PracovniNeschopnostUkonceni.
                                If UCase(dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti.PracUraz) = "1" Then
                                    .PracovniUraz = MelvoVan.DpnPripravPodani.PriznakType.A
                                    ' The Specified flag is set in both branches. Under the
                                    ' XmlSerializer convention, this means the work-injury element
                                    ' is always emitted, as either A or N.
                                    .PracovniUrazSpecified = True
                                Else
                                    .PracovniUraz = MelvoVan.DpnPripravPodani.PriznakType.N
                                    .PracovniUrazSpecified = True
                                End If

                                If UCase(dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti.UrazJOs) = "1" Then
                                    .UrazJinaOsoba = MelvoVan.DpnPripravPodani.PriznakType.A
                                    .UrazJinaOsobaSpecified = True
                                Else
                                    .UrazJinaOsoba = MelvoVan.DpnPripravPodani.PriznakType.N
                                    .UrazJinaOsobaSpecified = True
                                End If

                                If UCase(dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti.AlkOma) = "1" Then
                                    .AlkoholOmamneLatky = MelvoVan.DpnPripravPodani.PriznakType.A
                                    .AlkoholOmamneLatkySpecified = True
                                Else
                                    .AlkoholOmamneLatky = MelvoVan.DpnPripravPodani.PriznakType.N
                                    .AlkoholOmamneLatkySpecified = True
                                End If


                            End With

                            ' The end-part dates use the same parse-then-format steps as the issue
                            ' date. An unparsable end date therefore also aborts the whole
                            ' request.
                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.DatVysUkon) = True Then
                                .DatumVystaveniUkonceni = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostUkonceni.DatVysUkon)
                                .DatumVystaveniUkonceni = Microsoft.VisualBasic.Format(.DatumVystaveniUkonceni, "yyyy-MM-dd")
                            End If

                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.DatNesDo) = True Then
                                .DatumNeschopenDo = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostUkonceni.DatNesDo)
                                .DatumNeschopenDo = Microsoft.VisualBasic.Format(.DatumNeschopenDo, "yyyy-MM-dd")
                            End If

                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.DgKonec) = True Then
                                .KodKonecneDiagnozy = dpnPripravPodani.PracovniNeschopnostUkonceni.DgKonec
                            End If

                            ' The deciding doctor is filled from LekarRozhodl with the same
                            ' field-by-field Je_Text checks as the issuing doctor.
                            .LekarRozhodl = New DpnPripravPodani.LekarType
                            With .LekarRozhodl
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.NazevPzs) = True Then
                                    .NazevPzs = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.NazevPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.IcoPzs) = True Then
                                    .IcoPzs = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.IcoPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.IczPzs) = True Then
                                    .IczPzs = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.IczPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.Icpe) = True Then
                                    .Icpe = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.Icpe
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.JmeLek) = True Then
                                    .JmenoLekare = dpnPripravPodani.PracovniNeschopnostUkonceni.LekarRozhodl.JmeLek
                                End If
                            End With

                        End With

                    End With
                End With


            End With

            ' The function name is assigned the result only after the full structure is built, so
            ' callers never receive a partly filled RDPN3 object.
            Fill_IkreDpnPripravPodaniRdpn3 = dpnPripravPodaniRdpn3VstupData
        Catch ex As Exception
            ' Only the exception message and the function name are recorded. The stack trace and
            ' the failing field are not passed on.
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniRdpn3")
            Fill_IkreDpnPripravPodaniRdpn3 = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Maps the input to a PTDPN request. Besides the header, it fills only the insurer code,
    ''' decision number, insured person and the duration part of the incapacity. It has no
    ''' corrective flag, no addresses and no employment, and it handles errors the same way as the
    ''' RDPN3 function.
    ''' </summary>
    Private Shared Function Fill_IkreDpnPripravPodaniPtdpn(ByRef dpnPripravPodani As MelvoVan.Dpn.ClassDpnPripravPodani.TypDpnPripravPodani) _
                                                                                     As DpnPripravPodani.IkreDpnPripravPodaniPtdpnType

        ' As above, the object is created outside the Try and is returned only when the whole fill
        ' succeeds.
        Dim dpnPripravPodaniPtdpnVstupData As New DpnPripravPodani.IkreDpnPripravPodaniPtdpnType

        Try

            With dpnPripravPodaniPtdpnVstupData

                'Verze sluzby
                If ClassFce.Je_Text(dpnPripravPodani.HlavickaDpn.VerzeSluzby) = True Then
                    .verzeSluzby = dpnPripravPodani.HlavickaDpn.VerzeSluzby
                End If

                'Hlavicka Pozadavku
                .PozadavekHlavicka = New DpnPripravPodani.IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodani.HlavickaDpn)

                'Vstupni data Pozadavku
                .PozadavekData = New DpnPripravPodani.IkrDpnPripravPodaniPtdpnVstupDataType
                With .PozadavekData

                    .PodaniPtdpn = New DpnPripravPodani.PodaniPtdpnType
                    With .PodaniPtdpn

                        ' KodSSZ and CisloRozhodnuti are copied without Je_Text checks, just as in
                        ' the RDPN3 body.
                        .KodSSZ = dpnPripravPodani.HlavickaDpn.KodSsz

                        ' Same code mapping as in the RDPN3 function. Any value outside 101 to 105
                        ' and 199 silently becomes Item101.
                        Select Case dpnPripravPodani.HlavickaDpn.SpravcePoj
                            Case "101" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item101
                            Case "102" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item102
                            Case "103" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item103
                            Case "104" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item104
                            Case "105" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item105
                            Case "199" : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item199
                            Case Else : .SpravcePojisteni = MelvoVan.DpnPripravPodani.SpravcePojisteniType.Item101

                        End Select

                        .CisloRozhodnuti = dpnPripravPodani.HlavickaDpn.CisloRozh

                        'Pojistenec
                        .Pojistenec = New DpnPripravPodani.PojistenecDpnType
                        ' The insured person is built by the same helper as in RDPN3, so a change
                        ' there affects both requests.
                        .Pojistenec = Fill_Pojistenec(dpnPripravPodani.Pojistenec)

                        ' The duration block takes its data from PracovniNeschopnostTrvani. It
                        ' fills two dates and the confirming doctor.
                        .PracovniNeschopnost = New DpnPripravPodani.PracovniNeschopnostTrvaniType
                        With .PracovniNeschopnost

                            ' The dates go through Convert.ToDateTime and then Format with
                            ' yyyy-MM-dd. A value that cannot be parsed throws and makes the
                            ' function return Nothing.
                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostTrvani.DatVysPtdpn) = True Then
                                .DatumVystaveni = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostTrvani.DatVysPtdpn)
                                .DatumVystaveni = Microsoft.VisualBasic.Format(.DatumVystaveni, "yyyy-MM-dd")
                            End If

                            If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostTrvani.DatVysKeDni) = True Then
                                .DatumVystaveniKeDni = Convert.ToDateTime(dpnPripravPodani.PracovniNeschopnostTrvani.DatVysKeDni)
                                .DatumVystaveniKeDni = Microsoft.VisualBasic.Format(.DatumVystaveniKeDni, "yyyy-MM-dd")
                            End If

                            ' The confirming doctor's five fields are copied under the same
                            ' Je_Text rule used for the doctors in RDPN3.
                            .LekarPotvrdil = New DpnPripravPodani.LekarType
                            With .LekarPotvrdil
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.NazevPzs) = True Then
                                    .NazevPzs = dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.NazevPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.IcoPzs) = True Then
                                    .IcoPzs = dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.IcoPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.IczPzs) = True Then
                                    .IczPzs = dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.IczPzs
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.Icpe) = True Then
                                    .Icpe = dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.Icpe
                                End If
                                If ClassFce.Je_Text(dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.JmeLek) = True Then
                                    .JmenoLekare = dpnPripravPodani.PracovniNeschopnostTrvani.LekarPotvrdil.JmeLek
                                End If
                            End With

                        End With

                    End With
                End With


            End With

            ' The result is assigned only on success. Otherwise the Catch below sets the return
            ' value to Nothing.
            Fill_IkreDpnPripravPodaniPtdpn = dpnPripravPodaniPtdpnVstupData
        Catch ex As Exception
            ' The error is recorded with this function's name so it can be told apart from an
            ' RDPN3 failure.
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniPtdpn")
            Fill_IkreDpnPripravPodaniPtdpn = Nothing
        End Try

    End Function


#End Region


End Class
End Namespace
