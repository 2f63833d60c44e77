' Serializes DPN submission structures into a positional field stream and renders some of their
' parts as labelled display text. The Pis_ routines write one value per Common.ClassFce.Pis_Answer
' call to a shared StreamWriter, so the order of calls fixes each field's position. RDPN1 and HOL
' records start with their type tag and pass nested parts (insured person, address, doctor,
' outings) to helper writers. When an optional part is absent, Pis_Answer_X gets the number of
' fields that part would otherwise write, so later fields keep their positions. The RtbStr_
' routines thread one string through repeated Common.ClassFce.RtbStr calls, each result replacing
' the accumulated text.
Imports System.IO
Imports MelvoVan.DpnVratPodani

Namespace Dpn
    Partial Public Class ClassDpnVratPodani
#Region "zapis dat do textového souboru"
        ''' <summary>
        ''' Writes the insurance administrator as the three-digit code carried in the enum member
        ''' name, so Item103 is written as "103" and Item199 as "199".
        ''' </summary>
        Private Shared Sub Pis_SpravcePojisteni_Answer(ByRef fw As StreamWriter, ByRef spravcePojisteni As SpravcePojisteniType)
            Select Case spravcePojisteni
                Case SpravcePojisteniType.Item101 : Common.ClassFce.Pis_Answer(fw, "101")
                Case SpravcePojisteniType.Item102 : Common.ClassFce.Pis_Answer(fw, "102")
                Case SpravcePojisteniType.Item103 : Common.ClassFce.Pis_Answer(fw, "103")
                Case SpravcePojisteniType.Item104 : Common.ClassFce.Pis_Answer(fw, "104")
                Case SpravcePojisteniType.Item105 : Common.ClassFce.Pis_Answer(fw, "105")
                Case SpravcePojisteniType.Item199 : Common.ClassFce.Pis_Answer(fw, "199")
            End Select
        End Sub

        ''' <summary>
        ''' Encodes a flag as one digit: A writes "1", while N and any other value write "0", so
        ''' exactly one field is always produced.
        ''' </summary>
        Private Shared Sub Pis_Priznak_Answer(ByRef fw As StreamWriter, ByRef priznak As PriznakType)
            Select Case priznak
                Case PriznakType.A : Common.ClassFce.Pis_Answer(fw, "1")
                Case PriznakType.N : Common.ClassFce.Pis_Answer(fw, "0")
                Case Else : Common.ClassFce.Pis_Answer(fw, "0")
            End Select
        End Sub

        ''' <summary>
        ''' Always writes exactly two fields: the active ICPE flag, which is "0" when it is not
        ''' specified, followed by the receipt date.
        ''' </summary>
        Private Shared Sub Pis_AktivniIcp_DatumPrijetiPodani_Answer(ByRef fw As StreamWriter, ByRef odpovedData As IkrDpnVratDetailPodaniVystupDataType)
            With odpovedData
                If .AktivniIcpeSpecified Then Pis_Priznak_Answer(fw, .AktivniIcpe) Else Common.ClassFce.Pis_Answer(fw, "0")
                If .DatumPrijetiSpecified Then
                    ' The date is written only when it is marked as specified and Platne_Datum
                    ' accepts it. Otherwise an empty field is written, so the column count stays
                    ' the same in every case.
                    If Common.ClassFce.Platne_Datum(.DatumPrijeti) Then Common.ClassFce.Pis_Answer(fw, .DatumPrijeti.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "")
                Else
                    Common.ClassFce.Pis_Answer(fw, "")
                End If
            End With
        End Sub

        ''' <summary>
        ''' Writes one RDPN1 record field by field. The order of the calls below is the column
        ''' layout, so inserting or moving a call shifts every later field.
        ''' </summary>
        Private Shared Sub Pis_RDPN1_Answer(ByRef fw As StreamWriter, ByRef podani As PodaniRdpn1Type)
            With podani
                ' The record type tag is the first field, ahead of all data fields.
                Common.ClassFce.Pis_Answer(fw, "RDPN1")
                Common.ClassFce.Pis_Answer(fw, .KodSSZ)                                                     'KodSSZ
                Pis_SpravcePojisteni_Answer(fw, .SpravcePojisteni)                                          'spravcePojisteni
                Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti)                                            'cisloRozhodnuti
                ' A missing value writes "0", the same output as flag N, so the two cases cannot
                ' be told apart in the file.
                If Not IsNothing(.OpravnePodani) Then Pis_Priznak_Answer(fw, .OpravnePodani) Else Common.ClassFce.Pis_Answer(fw, "0") 'opravnePodani
                ' The count given to Pis_Answer_X equals the width of the part it replaces: 5 for
                ' the insured person here and 7 for an address on the next line.
                If Not IsNothing(.Pojistenec) Then Pis_Pojistenec_Answer(fw, .Pojistenec) Else Common.ClassFce.Pis_Answer_X(fw, 5)      'pojistenec
                If Not IsNothing(.AdresaMistaPobytu) Then Pis_Adresa_Answer(fw, .AdresaMistaPobytu) Else Common.ClassFce.Pis_Answer_X(fw, 7) 'adresaMistaPobytu
                ' Employment always takes 11 fields: four text values passed through MyStr, then
                ' the 7 address fields. A missing employment fills all 4 + 7 = 11, and a missing
                ' employer address fills only the 7.
                If Not IsNothing(.Zamestnani) Then
                    With .Zamestnani
                        Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.IdZamestnani))                         'idZamestnani
                        Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.Nazev))                                'nazev
                        Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.VariabilniSymbol))                     'variabilniSymbol
                        Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.Profese))                              'profese
                        If Not IsNothing(.Adresa) Then Pis_Adresa_Answer(fw, .Adresa) Else Common.ClassFce.Pis_Answer_X(fw, 7)     'adresa
                    End With
                Else
                    Common.ClassFce.Pis_Answer_X(fw, 11)                                                    'zamestnani
                End If
                With .PracovniNeschopnost
                    Common.ClassFce.Pis_Answer(fw, .DatumVystaveni.ToString("dd.MM.yyyy"))                      'datumVystaveni
                    Common.ClassFce.Pis_Answer(fw, .DatumNeschopenOd.ToString("dd.MM.yyyy"))                    'datumNeschopenOd
                    Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.KodDiagnozy))                         'kodDiagnozy
                    If Not IsNothing(.LekarVystavil) Then Pis_Lekar_Answer(fw, .LekarVystavil) Else Common.ClassFce.Pis_Answer_X(fw, 5) 'lekarVystavil
                    With .UpresneniNeschopnosti
                        ' The disease type is written as its member name, NEM or URZ. Any other
                        ' value, or no value, gives an empty field.
                        If Not IsNothing(.KodDruhuNemoci) Then
                            Select Case .KodDruhuNemoci
                                Case KodDruhuNemociType.NEM : Common.ClassFce.Pis_Answer(fw, "NEM")    'KodDruhuNemoci
                                Case KodDruhuNemociType.URZ : Common.ClassFce.Pis_Answer(fw, "URZ")    'KodDruhuNemoci
                                Case Else : Common.ClassFce.Pis_Answer(fw, "")
                            End Select
                        Else
                            Common.ClassFce.Pis_Answer(fw, "")
                        End If
                        ' Each of the three injury flags below uses Pis_Priznak_Answer only when
                        ' its Specified marker is set and the value is present. Every other path
                        ' writes "0", so each flag is always exactly one field.
                        If .PracovniUrazSpecified Then
                            If Not IsNothing(.PracovniUraz) Then Pis_Priznak_Answer(fw, .PracovniUraz) Else Common.ClassFce.Pis_Answer(fw, "0") 'pracovniUraz
                        Else
                            Common.ClassFce.Pis_Answer(fw, "0")
                        End If
                        If .UrazJinaOsobaSpecified Then
                            If Not IsNothing(.UrazJinaOsoba) Then Pis_Priznak_Answer(fw, .UrazJinaOsoba) Else Common.ClassFce.Pis_Answer(fw, "0") 'urazJinaOsoba
                        Else
                            Common.ClassFce.Pis_Answer(fw, "0")
                        End If
                        If .AlkoholOmamneLatkySpecified Then
                            If Not IsNothing(.AlkoholOmamneLatky) Then Pis_Priznak_Answer(fw, .AlkoholOmamneLatky) Else Common.ClassFce.Pis_Answer(fw, "0") 'alkoholOmamneLatky
                        Else
                            Common.ClassFce.Pis_Answer(fw, "0")
                        End If
                    End With 'upresneniNeschopnosti
                    ' The outings block is 12 fields wide, so a missing block is filled with 12
                    ' fields.
                    If Not IsNothing(.Vychazky) Then Pis_Vychazky_Answer(fw, .Vychazky) Else Common.ClassFce.Pis_Answer_X(fw, 12) 'vychazky
                End With 'pracovniNeschopnost
            End With 'podani
        End Sub

        ''' <summary>
        ''' Writes one HOL record. Each optional block has a fixed width, and its Else branch fills
        ''' the same number of fields, so column positions stay the same whichever blocks are
        ''' present.
        ''' </summary>
        Private Shared Sub Pis_HOL_Answer(ByRef fw As StreamWriter, ByRef podani As PodaniHolType)
            With podani
                Common.ClassFce.Pis_Answer(fw, "HOL")
                Common.ClassFce.Pis_Answer(fw, .KodSSZ)                                                     'KodSSZ
                Pis_SpravcePojisteni_Answer(fw, .SpravcePojisteni)                                          'spravcePojisteni
                Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti)                                            'cisloRozhodnuti
                If Not IsNothing(.Pojistenec) Then Pis_Pojistenec_Answer(fw, .Pojistenec) Else Common.ClassFce.Pis_Answer_X(fw, 5)      'pojistenec
                If Not IsNothing(.LekarVystavil) Then Pis_Lekar_Answer(fw, .LekarVystavil) Else Common.ClassFce.Pis_Answer_X(fw, 5)     'lekarVystavil
                ' The change of place of stay is 9 fields: seven address parts plus the valid-from
                ' and valid-to dates. The 9 used in the Else branch matches this.
                If Not IsNothing(.ZmenaMistaPobytu) Then
                    With .ZmenaMistaPobytu
                        Common.ClassFce.Pis_Answer(fw, .Ulice)                                                      'Ulice
                        Common.ClassFce.Pis_Answer(fw, .CisloPopisne)                                               'CisloPopisne
                        Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)                                            'CisloOrientacni
                        Common.ClassFce.Pis_Answer(fw, .NazevObce)                                                  'NazevObce
                        Common.ClassFce.Pis_Answer(fw, .Dodatek)                                                    'Dodatek
                        Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)                                     'PostovniSmerovaciCislo
                        Common.ClassFce.Pis_Answer(fw, .KodStatu)                                                   'KodStatu
                        If .PlatnostOdSpecified Then
                            If Common.ClassFce.Platne_Datum(.PlatnostOd) Then Common.ClassFce.Pis_Answer(fw, .PlatnostOd.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "")
                        Else
                            Common.ClassFce.Pis_Answer(fw, "")
                        End If
                        If .PlatnostDoSpecified Then
                            If Common.ClassFce.Platne_Datum(.PlatnostDo) Then Common.ClassFce.Pis_Answer(fw, .PlatnostDo.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "")
                        Else
                            Common.ClassFce.Pis_Answer(fw, "")
                        End If
                    End With
                Else
                    Common.ClassFce.Pis_Answer_X(fw, 9)
                End If
                ' The diagnosis change is 2 fields, date and code. This date has no Specified
                ' check, so only Platne_Datum decides whether it is written or left empty.
                If Not IsNothing(.ZmenaDiagnozy) Then
                    With .ZmenaDiagnozy
                        If Common.ClassFce.Platne_Datum(.DatumZmeny) Then Common.ClassFce.Pis_Answer(fw, .DatumZmeny.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "") 'datumZmeny
                        Common.ClassFce.Pis_Answer(fw, .KodDiagnozy)                                                    'KodDiagnozy
                    End With
                Else
                    Common.ClassFce.Pis_Answer_X(fw, 2)
                End If
                ' A treatment-regime violation writes its flag and note. An absent block writes
                ' "0" and an empty note, which keeps the same two columns.
                If Not IsNothing(.PoruseniLecebnehoRezimu) Then
                    With .PoruseniLecebnehoRezimu
                        Pis_Priznak_Answer(fw, .PoruseniLecebnehoRezimu)                                            'PoruseniLecebnehoRezimu
                        Common.ClassFce.Pis_Answer(fw, .PoznamkaPoruseniRezimu)                                     'PoznamkaPoruseniRezimu
                    End With
                Else
                    Common.ClassFce.Pis_Answer(fw, "0")
                    Common.ClassFce.Pis_Answer(fw, "")
                End If
                ' Handover to care writes its flag and change date as 2 fields. The Else branch
                ' writes the same two defaults.
                If Not IsNothing(.PredaniDoPece) Then
                    With .PredaniDoPece
                        Pis_Priznak_Answer(fw, .PredaniDoPece)
                        If .DatumZmenySpecified Then
                            If Common.ClassFce.Platne_Datum(.DatumZmeny) Then Common.ClassFce.Pis_Answer(fw, .DatumZmeny.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "")
                        Else
                            Common.ClassFce.Pis_Answer(fw, "")
                        End If
                    End With
                Else
                    Common.ClassFce.Pis_Answer(fw, "0")
                    Common.ClassFce.Pis_Answer(fw, "")
                End If
                ' Takeover into care writes a flag, a date and the 5 fields of the handing-over
                ' doctor, 7 in all. An absent block writes "0" plus 6 filler fields, also 7.
                If Not IsNothing(.PrevzetiDoPece) Then
                    With .PrevzetiDoPece
                        Pis_Priznak_Answer(fw, .PrevzetiDoPece)
                        If .DatumZmenySpecified Then
                            If Common.ClassFce.Platne_Datum(.DatumZmeny) Then Common.ClassFce.Pis_Answer(fw, .DatumZmeny.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "")
                        Else
                            Common.ClassFce.Pis_Answer(fw, "")
                        End If
                        If Not IsNothing(.LekarPredal) Then Pis_Lekar_Answer(fw, .LekarPredal) Else Common.ClassFce.Pis_Answer_X(fw, 5)
                    End With
                Else
                    Common.ClassFce.Pis_Answer(fw, "0")
                    Common.ClassFce.Pis_Answer_X(fw, 6)
                End If
                ' The outings change writes two dates and the 10 interval fields, 12 in all, then
                ' three flags without Specified checks. An absent block writes 12 filler fields
                ' and three "0" flags, so the width is 15 in both branches.
                If Not IsNothing(.ZmenaVychazek) Then
                    With .ZmenaVychazek
                        ' In this nested single-line If, the first Else belongs to the inner If
                        ' (date present but rejected) and the last Else to the outer If (date not
                        ' specified). Both paths write an empty field.
                        If .DatumVychazkyOdSpecified Then If Common.ClassFce.Platne_Datum(.DatumVychazkyOd) Then Common.ClassFce.Pis_Answer(fw, .DatumVychazkyOd.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "") Else Common.ClassFce.Pis_Answer(fw, "")
                        If .DatumVychazkyDoSpecified Then If Common.ClassFce.Platne_Datum(.DatumVychazkyDo) Then Common.ClassFce.Pis_Answer(fw, .DatumVychazkyDo.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "") Else Common.ClassFce.Pis_Answer(fw, "")
                        If Not IsNothing(.IntervalVychazek) Then Pis_IntervalVychazek_Answer(fw, .IntervalVychazek) Else Common.ClassFce.Pis_Answer_X(fw, 10)
                        Pis_Priznak_Answer(fw, .PovoleniVychazek)
                        Pis_Priznak_Answer(fw, .ZruseniVychazek)
                        Pis_Priznak_Answer(fw, .IndividualniVychazky)
                    End With
                Else
                    Common.ClassFce.Pis_Answer_X(fw, 12)
                    Common.ClassFce.Pis_Answer(fw, "0")
                    Common.ClassFce.Pis_Answer(fw, "0")
                    Common.ClassFce.Pis_Answer(fw, "0")
                End If
                If Not IsNothing(.ZmenaHospitalizace) Then
                    With .ZmenaHospitalizace
                        ' The hospitalization start date has no Specified check, so only
                        ' Platne_Datum decides. The end date needs both checks, and the block is
                        ' always 2 fields.
                        If Common.ClassFce.Platne_Datum(.HospitalizaceOd) Then Common.ClassFce.Pis_Answer(fw, .HospitalizaceOd.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "")
                        If .HospitalizaceDoSpecified Then
                            If Common.ClassFce.Platne_Datum(.HospitalizaceDo) Then Common.ClassFce.Pis_Answer(fw, .HospitalizaceDo.ToString("dd.MM.yyyy")) Else Common.ClassFce.Pis_Answer(fw, "")
                        Else
                            Common.ClassFce.Pis_Answer(fw, "")
                        End If
                    End With
                Else
                    Common.ClassFce.Pis_Answer_X(fw, 2)
                End If
            End With 'podani
        End Sub
#End Region
#Region "Prevod struktur do textového formátu určeného pro zobrazení"
        ''' <summary>
        ''' Display version of the administrator code: it adds a line labelled SpravcePojisteni with
        ''' the same three-digit code the file writer uses.
        ''' </summary>
        Private Shared Sub RtbStr_SpravcePojisteni(ByRef pStr As String, ByRef spravcePojisteni As SpravcePojisteniType)
            Select Case spravcePojisteni
                Case SpravcePojisteniType.Item101 : pStr = Common.ClassFce.RtbStr(pStr, "SpravcePojisteni", "101")
                Case SpravcePojisteniType.Item102 : pStr = Common.ClassFce.RtbStr(pStr, "SpravcePojisteni", "102")
                Case SpravcePojisteniType.Item103 : pStr = Common.ClassFce.RtbStr(pStr, "SpravcePojisteni", "103")
                Case SpravcePojisteniType.Item104 : pStr = Common.ClassFce.RtbStr(pStr, "SpravcePojisteni", "104")
                Case SpravcePojisteniType.Item105 : pStr = Common.ClassFce.RtbStr(pStr, "SpravcePojisteni", "105")
                Case SpravcePojisteniType.Item199 : pStr = Common.ClassFce.RtbStr(pStr, "SpravcePojisteni", "199")
            End Select
        End Sub

        ''' <summary>
        ''' Same flag mapping as Pis_Priznak_Answer, but for reading on screen: A shows "ANO", and N
        ''' or any other value shows "NE". The caller supplies the label.
        ''' </summary>
        Private Shared Sub RtbStr_Priznak(ByRef pStr As String, label As String, ByRef priznak As PriznakType)
            Select Case priznak
                Case PriznakType.A : pStr = Common.ClassFce.RtbStr(pStr, label, "ANO")
                Case PriznakType.N : pStr = Common.ClassFce.RtbStr(pStr, label, "NE")
                Case Else : pStr = Common.ClassFce.RtbStr(pStr, label, "NE")
            End Select
        End Sub

        ''' <summary>
        ''' Adds the insured person's name, surname, title and the value labelled RČ. A Telefon line
        ''' is added in every case, left empty when the contact or the phone number is missing, so
        ''' the display always has the same set of lines.
        ''' </summary>
        Private Shared Sub RtbStr_Pojistenec(ByRef pStr As String, ByRef pojistenec As PojistenecDpnType)
            With pojistenec
                pStr = Common.ClassFce.RtbStr(pStr, "Jmeno", Common.ClassFce.MyStr(.Jmeno))
                pStr = Common.ClassFce.RtbStr(pStr, "Prijmeni", Common.ClassFce.MyStr(.Prijmeni))
                pStr = Common.ClassFce.RtbStr(pStr, "Titul", Common.ClassFce.MyStr(.Titul))
                pStr = Common.ClassFce.RtbStr(pStr, "RČ", Common.ClassFce.MyStr(.Item))
                If Not IsNothing(.Kontakt) Then
                    With .Kontakt
                        If Not IsNothing(.Telefon) Then pStr = Common.ClassFce.RtbStr(pStr, "Telefon", Common.ClassFce.MyStr(.Telefon)) Else pStr = Common.ClassFce.RtbStr(pStr, "Telefon", "")
                    End With
                Else
                    pStr = Common.ClassFce.RtbStr(pStr, "Telefon", "")
                End If
            End With
        End Sub

        ''' <summary>
        ''' Adds the seven address lines in a fixed order, each label prefixed by the caller's
        ''' label. For example, label "Zamestnani" gives "Zamestnani-Ulice" through
        ''' "Zamestnani-KodStatu", so several addresses can appear in one text without clashing.
        ''' </summary>
        Private Shared Sub RtbStr_Adresa(ByRef pStr As String, label As String, ByRef adresa As AdresaDpnType)
            With adresa
                pStr = Common.ClassFce.RtbStr(pStr, label + "-Ulice", Common.ClassFce.MyStr(.Ulice))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-CisloPopisne", Common.ClassFce.MyStr(.CisloPopisne))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-CisloOrientacni", Common.ClassFce.MyStr(.CisloOrientacni))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-NazevObce", Common.ClassFce.MyStr(.NazevObce))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-Dodatek", Common.ClassFce.MyStr(.Dodatek))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-PSČ", Common.ClassFce.MyStr(.PostovniSmerovaciCislo))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-KodStatu", Common.ClassFce.MyStr(.KodStatu))
            End With
        End Sub

        ''' <summary>
        ''' Adds five doctor lines using the same label-prefix scheme as RtbStr_Adresa. Each value
        ''' goes through MyStr before it is displayed.
        ''' </summary>
        Private Shared Sub RtbStr_Lekar(ByRef pStr As String, label As String, ByRef lekar As LekarType)
            With lekar
                pStr = Common.ClassFce.RtbStr(pStr, label + "-NazevPzs", Common.ClassFce.MyStr(.NazevPzs))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-IcoPzs", Common.ClassFce.MyStr(.IcoPzs))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-IczPzs", Common.ClassFce.MyStr(.IczPzs))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-Icpe", Common.ClassFce.MyStr(.Icpe))
                pStr = Common.ClassFce.RtbStr(pStr, label + "-JmenoLekare", Common.ClassFce.MyStr(.JmenoLekare))
            End With
        End Sub
#End Region
    End Class
End Namespace
