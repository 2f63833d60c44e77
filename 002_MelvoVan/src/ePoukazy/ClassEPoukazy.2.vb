' Turns a filled TypZalozitPoukaz into the zalozeni_predpisu_epo_dotaz_type request that creates
' an electronic voucher through the CUEPService proxy. Fill_ZalozitPoukazDotaz first builds the
' voucher header, patient, prescriber and revision parts. It then picks one of three voucher
' bodies by TypPoukazu, and after that fills the diagnoses, status codes and message header. Each
' prescribed item goes through Fill_Zpl, and the optical body calls Fill_Oko once per eye.
' Optional value fields are paired with their ...Specified flags, which decide whether the element
' is serialized. Blank code fields are written back into the caller's input as defaults. Any
' exception inside the build, including one raised in either helper, is logged and yields Nothing.
Imports System.ServiceModel
Imports MelvoVan.CUEPService
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce

Namespace ePoukazy
    Partial Public Class ClassEPoukazy

#Region "Vytvoření request dotazů pro jednotlivá volání služby eDispense"

        ''' <summary>
        ''' Returns the request, or Nothing when any conversion or array index fails, so the caller
        ''' must check for Nothing before sending. ePoukaz is ByRef because blank codes are replaced
        ''' in the input with their default text: Docasna, VlastnikZp, DruhPojisteni, StavPoukazu,
        ''' StavSchvalovani and each item's Uhrada. After the call, the input therefore shows the
        ''' codes that were actually used.
        ''' </summary>
        Private Shared Function Fill_ZalozitPoukazDotaz(ByRef ePoukaz As TypZalozitPoukaz) As zalozeni_predpisu_epo_dotaz_type
            Dim retVal As zalozeni_predpisu_epo_dotaz_type
            ' a holds an element count and b the loop index; both are reused for every item array
            ' and again for the diagnoses.
            Dim a, b As Integer
            ' Adresa accumulates a comma-separated one-line contact address from street, house
            ' number, town and PSC, which ends up in KontaktniAdresa.
            Dim Adresa As String = ""

            ' Dotaz is built in place, and retVal only receives it once every step has succeeded.
            Dim Dotaz As New zalozeni_predpisu_epo_dotaz_type
            Try
                With Dotaz
                    'Doklad
                    .Doklad = New zalozeni_predpisu_epo_doklad_dotaz_type
                    With .Doklad
                        ' Convert.ToDateTime throws on text it cannot parse, which drops into the
                        ' Catch and makes the whole request Nothing. The next line then puts the
                        ' value through a yyyy-MM-dd format so that only the calendar date is
                        ' carried.
                        .DatumVystaveni = Convert.ToDateTime(ePoukaz.Doklad.DatumVystaveni)
                        .DatumVystaveni = Format(.DatumVystaveni, "yyyy-MM-dd")
                        .PlatnostDo = Convert.ToDateTime(ePoukaz.Doklad.PlatnostDo)
                        .PlatnostDo = Format(.PlatnostDo, "yyyy-MM-dd")
                        ' Only the exact text "1" means a family voucher; anything else, blank
                        ' included, sends False. RodinaSpecified is always set, so the flag is
                        ' always present in the request.
                        If ePoukaz.Doklad.Rodina = "1" Then
                            .Rodina = True
                        Else
                            .Rodina = False
                        End If
                        .RodinaSpecified = True

                        'Pacient
                        .Pacient = New ulozeni_pacient_type
                        With .Pacient
                            'UDAJE O TOTOZNOSTI PACIENTA
                            .Totoznost = New totoznost_type
                            With .Totoznost
                                'Jmeno pacienta
                                .Jmeno = New jmeno_osoby_type
                                With .Jmeno
                                    If Je_Text(ePoukaz.Doklad.Pacient.Prijmeni) Then .Prijmeni = MyStr(ePoukaz.Doklad.Pacient.Prijmeni, True)
                                    If Je_Text(ePoukaz.Doklad.Pacient.Jmena) Then .Jmena = MyStr(ePoukaz.Doklad.Pacient.Jmena, True)
                                End With 'Jmeno
                                'datum narozeni
                                If Je_Text(ePoukaz.Doklad.Pacient.DatumNarozeni) Then
                                    ' The birth date is optional: when blank,
                                    ' DatumNarozeniSpecified is False and the element is left out.
                                    ' Otherwise the same parse-then-format step as the issue date
                                    ' applies.
                                    .DatumNarozeni = Convert.ToDateTime(ePoukaz.Doklad.Pacient.DatumNarozeni)
                                    .DatumNarozeni = Format(.DatumNarozeni, "yyyy-MM-dd")
                                    .DatumNarozeniSpecified = True
                                Else
                                    .DatumNarozeniSpecified = False
                                End If
                                'cislo a typ dokladu
                                If Je_Text(ePoukaz.Doklad.Pacient.CisloDokladu) Then
                                    ' Both values are first copied raw, and only when a document
                                    ' number exists. The two assignments after the address block
                                    ' later replace them with their MyStr form.
                                    .DruhDokladu = ePoukaz.Doklad.Pacient.DruhDokladu
                                    .CisloDokladu = ePoukaz.Doklad.Pacient.CisloDokladu
                                End If
                                'Adresa
                                .Adresa = New adresa_type
                                With .Adresa
                                    ' Street, house number, town and PSC are each set on the
                                    ' structured address and also appended to Adresa, with a comma
                                    ' only when Adresa already has text. E.g. street "Dlouha",
                                    ' number "12", blank town and PSC "11000" give
                                    ' "Dlouha,12,11000".
                                    If Je_Text(ePoukaz.Doklad.Pacient.NazevUlice) Then
                                        If Je_Text(Adresa) Then
                                            Adresa = Adresa & "," & MyStr(ePoukaz.Doklad.Pacient.NazevUlice, True)
                                        Else
                                            Adresa = MyStr(ePoukaz.Doklad.Pacient.NazevUlice, True)
                                        End If
                                        .NazevUlice = MyStr(ePoukaz.Doklad.Pacient.NazevUlice, True)
                                    End If
                                    If Je_Text(ePoukaz.Doklad.Pacient.CisloPopisne) Then
                                        If Je_Text(Adresa) Then
                                            Adresa = Adresa & "," & MyStr(ePoukaz.Doklad.Pacient.CisloPopisne, True)
                                        Else
                                            Adresa = MyStr(ePoukaz.Doklad.Pacient.CisloPopisne, True)
                                        End If
                                        .CisloPopisne = MyStr(ePoukaz.Doklad.Pacient.CisloPopisne, True)
                                    End If
                                    ' CisloEvidencni and CisloOrientacni go only into the
                                    ' structured address, never into the one-line Adresa.
                                    If Je_Text(ePoukaz.Doklad.Pacient.CisloEvidencni) Then .CisloEvidencni = MyStr(ePoukaz.Doklad.Pacient.CisloEvidencni, True)
                                    If Je_Text(ePoukaz.Doklad.Pacient.CisloOrientacni) Then .CisloOrientacni = MyStr(ePoukaz.Doklad.Pacient.CisloOrientacni, True)
                                    If Je_Text(ePoukaz.Doklad.Pacient.NazevObce) Then
                                        If Je_Text(Adresa) Then
                                            Adresa = Adresa & "," & MyStr(ePoukaz.Doklad.Pacient.NazevObce, True)
                                        Else
                                            Adresa = MyStr(ePoukaz.Doklad.Pacient.NazevObce, True)
                                        End If
                                        .NazevObce = MyStr(ePoukaz.Doklad.Pacient.NazevObce, True)
                                    End If
                                    ' The part of town and the district likewise appear only in
                                    ' the structured address, not in the one-line contact text.
                                    If Je_Text(ePoukaz.Doklad.Pacient.NazevCastiObce) Then .NazevCastiObce = MyStr(ePoukaz.Doklad.Pacient.NazevCastiObce, True)
                                    If Je_Text(ePoukaz.Doklad.Pacient.NazevOkresu) Then .NazevOkresu = MyStr(ePoukaz.Doklad.Pacient.NazevOkresu, True)
                                    If Je_Text(ePoukaz.Doklad.Pacient.Psc) Then
                                        If Je_Text(Adresa) Then
                                            Adresa = Adresa & "," & MyStr(ePoukaz.Doklad.Pacient.Psc, True)
                                        Else
                                            Adresa = MyStr(ePoukaz.Doklad.Pacient.Psc, True)
                                        End If
                                        .PSC = MyStr(ePoukaz.Doklad.Pacient.Psc, True)
                                    End If
                                End With

                                ' DruhDokladu is sent whenever it has text, even without a
                                ' document number. CisloDokladu is re-set only when the raw copy
                                ' above happened, that is when a number was given, and it now
                                ' carries its MyStr form.
                                If Je_Text(ePoukaz.Doklad.Pacient.DruhDokladu) Then .DruhDokladu = MyStr(ePoukaz.Doklad.Pacient.DruhDokladu, True)
                                If Je_Text(.CisloDokladu) Then .CisloDokladu = MyStr(ePoukaz.Doklad.Pacient.CisloDokladu, True)

                                'typ rodne cislo jako identifikace
                                If MyCInt(ePoukaz.Doklad.Pacient.Rob) > 0 Then
                                    Select Case MyCInt(ePoukaz.Doklad.Pacient.Rob)
                                        Case "1"
                                            .ROB = rob_ztotozneni.ECD
                                        Case "2"
                                            .ROB = rob_ztotozneni.JPDN
                                        Case "3"
                                            .ROB = rob_ztotozneni.JPDNA
                                    End Select
                                    .ROBSpecified = True
                                Else
                                    'Chyba v dokumentaci 2022-11-07
                                    .ROB = rob_ztotozneni.ECD
                                    ' With ROBSpecified False the ECD value is not serialized; it
                                    ' only gives the field a defined value.
                                    .ROBSpecified = False
                                End If
                            End With 'Totoznost


                            'CP cislo
                            If Je_Text(ePoukaz.Doklad.Pacient.Cp) Then .CP = MyStr(ePoukaz.Doklad.Pacient.Cp.Replace("/", ""), True)
                            'ZP pojistovna
                            If Je_Text(ePoukaz.Doklad.Pacient.Zp) Then .ZP = MyStr(ePoukaz.Doklad.Pacient.Zp, True)
                            If Je_Text(ePoukaz.Doklad.Pacient.Telefon) Then .Telefon = MyStr(ePoukaz.Doklad.Pacient.Telefon, True)
                            If Je_Text(ePoukaz.Doklad.Pacient.Email) Then .Email = MyStr(ePoukaz.Doklad.Pacient.Email, True)
                            ' The notification choice is matched against SMS and EMAIL ignoring
                            ' case. Any other text leaves NotifikaceSpecified at its default, so
                            ' no notification choice is sent.
                            If Je_Text(ePoukaz.Doklad.Pacient.Notifikace) Then
                                If MyStr(ePoukaz.Doklad.Pacient.Notifikace, True).ToUpperInvariant = "SMS" Then
                                    .Notifikace = notifikace.SMS
                                    .NotifikaceSpecified = True
                                ElseIf MyStr(ePoukaz.Doklad.Pacient.Notifikace, True).ToUpperInvariant = "EMAIL" Then
                                    .Notifikace = notifikace.EMAIL
                                    .NotifikaceSpecified = True
                                End If
                            End If
                            If Je_Text(ePoukaz.Doklad.Pacient.Veznice) Then .Veznice = MyStr(ePoukaz.Doklad.Pacient.Veznice, True)
                            ' Hmotnost is parsed by Convert.ToDecimal under the current culture,
                            ' so its decimal separator must match that culture. Unparsable text
                            ' throws into the Catch.
                            If Je_Text(ePoukaz.Doklad.Pacient.Hmotnost) Then
                                .Hmotnost = Convert.ToDecimal(MyStr(ePoukaz.Doklad.Pacient.Hmotnost, True))
                                .HmotnostSpecified = True
                            End If

                            ' Sex code "M" maps to pohlavi.M and "Z" to pohlavi.F, ignoring case.
                            ' Other letters leave PohlaviSpecified unset.
                            If Je_Text(ePoukaz.Doklad.Pacient.Pohlavi) Then
                                If MyStr(ePoukaz.Doklad.Pacient.Pohlavi, True).ToUpper = "M" Then
                                    .Pohlavi = pohlavi.M
                                    .PohlaviSpecified = True
                                ElseIf MyStr(ePoukaz.Doklad.Pacient.Pohlavi, True).ToUpper = "Z" Then
                                    .Pohlavi = pohlavi.F
                                    .PohlaviSpecified = True
                                End If
                            End If
                            ' The contact address is sent only when at least one of street, house
                            ' number, town or PSC had text.
                            If Je_Text(Adresa) Then .KontaktniAdresa = Adresa

                        End With 'Pacient
                        'Predepisujici
                        .Predepisujici = New ulozeni_predepisujici_type
                        With .Predepisujici
                            ' Prescriber fields are optional strings, each copied in its MyStr
                            ' form only when it has text.
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Uzivatel) Then .Uzivatel = MyStr(ePoukaz.Doklad.Predepisujici.Uzivatel, True)
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Oddeleni) Then .Oddeleni = MyStr(ePoukaz.Doklad.Predepisujici.Oddeleni, True)
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Icz) Then .ICZ = MyStr(ePoukaz.Doklad.Predepisujici.Icz, True)
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Icp) Then .ICP = MyStr(ePoukaz.Doklad.Predepisujici.Icp, True)
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Pzs) Then .PZS = MyStr(ePoukaz.Doklad.Predepisujici.Pzs, True)
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Telefon) Then .Telefon = MyStr(ePoukaz.Doklad.Predepisujici.Telefon, True)
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Email) Then .Email = MyStr(ePoukaz.Doklad.Predepisujici.Email, True)
                            If Je_Text(ePoukaz.Doklad.Predepisujici.Odbornost) Then .Odbornost = MyStr(ePoukaz.Doklad.Predepisujici.Odbornost, True)

                        End With 'Predepisujici

                        'Rev
                        .Revize = New ulozeni_revize_type
                        With .Revize
                            If Je_Text(ePoukaz.Doklad.Revize.SpecifikacePozadavku) Then .SpecifikacePozadavku = MyStr(ePoukaz.Doklad.Revize.SpecifikacePozadavku, True)
                            If Je_Text(ePoukaz.Doklad.Revize.Zduvodneni) Then .Zduvodneni = MyStr(ePoukaz.Doklad.Revize.Zduvodneni, True)
                            'zadanka PZS
                            If Je_Text(ePoukaz.Doklad.Revize.ZadankaPzs) Then
                                ' The request number is taken through MyCInt and flagged as
                                ' specified only when the input field had text.
                                .ZadankaPZS = MyCInt(ePoukaz.Doklad.Revize.ZadankaPzs)
                                .ZadankaPZSSpecified = True
                            End If
                            ' Both revision dates are optional and use the same parse-then-format
                            ' step as the issue date. Their Specified flags are set only when text
                            ' was given.
                            If Je_Text(ePoukaz.Doklad.Revize.DatumSignalniKod) Then
                                .DatumSignalniKod = Convert.ToDateTime(ePoukaz.Doklad.Revize.DatumSignalniKod)
                                .DatumSignalniKod = Format(.DatumSignalniKod, "yyyy-MM-dd")
                                .DatumSignalniKodSpecified = True

                            End If
                            If Je_Text(ePoukaz.Doklad.Revize.DatumPodani) Then
                                .DatumPodani = Convert.ToDateTime(ePoukaz.Doklad.Revize.DatumPodani)
                                .DatumPodani = Format(.DatumPodani, "yyyy-MM-dd")
                                .DatumPodaniSpecified = True
                            End If

                        End With 'Revize

                        ' TypPoukazu picks the single body that is filled: 1 Foniatricka, 2
                        ' Opticka, 3 Lecebna. Any other value fills none of them, and the request
                        ' then carries no voucher body.
                        Select Case MyCInt(ePoukaz.TypPoukazu)
                            Case 1 'Foniatricka
                                .Foniatricka = New ulozeni_poukaz_foniatricka_epo_type
                                With .Foniatricka
                                    'ZPL
                                    a = MyCInt(ePoukaz.Doklad.PocZpl)
                                    If a > 0 Then
                                        ' ReDim to a - 1 gives exactly a slots because VB array
                                        ' upper bounds are inclusive.
                                        ReDim .ZPL(a - 1)
                                        For b = 0 To a - 1
                                            .ZPL(b) = Fill_Zpl(ePoukaz.Doklad.Foniatricka.Zpl(b))
                                        Next
                                    End If
                                    If Je_Text(ePoukaz.Doklad.Foniatricka.IndikacniSkupina) Then .IndikacniSkupina = MyStr(ePoukaz.Doklad.Foniatricka.IndikacniSkupina, True)
                                End With 'Foniatricka
                            Case 2 'Optika
                                .Opticka = New ulozeni_poukaz_opticka_epo_type
                                With .Opticka
                                    'ZPL
                                    a = MyCInt(ePoukaz.Doklad.PocZpl)
                                    If a > 0 Then
                                        ReDim .ZPL(a - 1)
                                        For b = 0 To a - 1
                                            .ZPL(b) = Fill_Zpl(ePoukaz.Doklad.Opticka.Zpl(b))
                                        Next
                                    End If
                                    If Je_Text(ePoukaz.Doklad.Opticka.TypPomucky) Then .TypPomucky = MyStr(ePoukaz.Doklad.Opticka.TypPomucky, True)
                                    ' Vzdalenost and BifokalniTyp are codes in their enum's order from 0, as Uhrada.
                                    If Je_Text(ePoukaz.Doklad.Opticka.Vzdalenost) Then .Vzdalenost = MyCInt(ePoukaz.Doklad.Opticka.Vzdalenost) : .VzdalenostSpecified = True
                                    If Je_Text(ePoukaz.Doklad.Opticka.BifokalniTyp) Then .BifokalniTyp = MyCInt(ePoukaz.Doklad.Opticka.BifokalniTyp) : .BifokalniTypSpecified = True
                                    If Je_Text(ePoukaz.Doklad.Opticka.AbsorpcniVrstva) Then .AbsorpcniVrstva = MyStr(ePoukaz.Doklad.Opticka.AbsorpcniVrstva, True)
                                    ' Both eyes are always built, even when every eye field is
                                    ' blank. In that case Fill_Oko returns an object whose
                                    ' Specified flags all stay at their defaults.
                                    .PraveOko = Fill_Oko(ePoukaz.Doklad.Opticka.PraveOko)
                                    .LeveOko = Fill_Oko(ePoukaz.Doklad.Opticka.LeveOko)
                                    ' Take copies the first PocSkel entries of ProvedeniSkel, or
                                    ' all of them if the array is shorter. E.g. PocSkel 2 with
                                    ' four entries sends only the first two.
                                    If MyCInt(ePoukaz.Doklad.Opticka.PocSkel) > 0 Then .ProvedeniSkel = ePoukaz.Doklad.Opticka.ProvedeniSkel.Take(MyCInt(ePoukaz.Doklad.Opticka.PocSkel)).ToArray()
                                End With 'Opticka

                            Case 3 'Lecebna pomucka


                                .Lecebna = New ulozeni_poukaz_lecebna_epo_type
                                With .Lecebna
                                    'ZPL
                                    a = MyCInt(ePoukaz.Doklad.PocZpl)
                                    If a > 0 Then
                                        ReDim .ZPL(a - 1)
                                        For b = 0 To a - 1
                                            .ZPL(b) = Fill_Zpl(ePoukaz.Doklad.Lecebna.Zpl(b))
                                        Next
                                    End If
                                    'nejspise Cisla 1-5
                                    If Je_Text(ePoukaz.Doklad.Lecebna.StupenInkontinence) Then .StupenInkontinence = MyStr(ePoukaz.Doklad.Lecebna.StupenInkontinence, True)

                                    ' A blank Docasna is stored back into the input as "1", so the
                                    ' default is TRVALA. "0" gives DOCASNA, and any other text
                                    ' leaves DocasnaSpecified unset.
                                    If Neni_Text(MyStr(ePoukaz.Doklad.Lecebna.Docasna, True)) Then
                                        ePoukaz.Doklad.Lecebna.Docasna = "1"
                                    End If
                                    If MyStr(ePoukaz.Doklad.Lecebna.Docasna, True) = "0" Then
                                        .Docasna = lecebna_pomucka_docasna.DOCASNA
                                        .DocasnaSpecified = True
                                    ElseIf MyStr(ePoukaz.Doklad.Lecebna.Docasna, True) = "1" Then
                                        .Docasna = lecebna_pomucka_docasna.TRVALA
                                        .DocasnaSpecified = True
                                    End If

                                    ' The month count is parsed with Convert.ToDecimal under the
                                    ' current culture and sent only when given. It is not tied to
                                    ' the Docasna choice above.
                                    If Je_Text(ePoukaz.Doklad.Lecebna.DocasnaPocetMesicu) Then
                                        .DocasnaPocetMesicu = Convert.ToDecimal(ePoukaz.Doklad.Lecebna.DocasnaPocetMesicu)
                                        .DocasnaPocetMesicuSpecified = True
                                    Else
                                        .DocasnaPocetMesicuSpecified = False
                                    End If
                                    'Vlastnik_zp
                                    If Neni_Text(MyStr(ePoukaz.Doklad.Lecebna.VlastnikZp, True)) Then
                                        ePoukaz.Doklad.Lecebna.VlastnikZp = "0"
                                    End If

                                    ' A blank VlastnikZp was stored back as "0", so the flag
                                    ' defaults to False. "1" gives True, and other text leaves
                                    ' VlastnikZPSpecified unset.
                                    If MyStr(ePoukaz.Doklad.Lecebna.VlastnikZp, True) = "0" Then
                                        .VlastnikZP = False
                                        .VlastnikZPSpecified = True
                                    ElseIf MyStr(ePoukaz.Doklad.Lecebna.VlastnikZp, True) = "1" Then
                                        .VlastnikZP = True
                                        .VlastnikZPSpecified = True
                                    End If
                                    ' The check runs on the MyStr form, but the field's raw value
                                    ' is what gets copied.
                                    If Je_Text(MyStr(ePoukaz.Doklad.Lecebna.IcpDelegujicihoOl, True)) Then .ICPDelegujicihoOL = ePoukaz.Doklad.Lecebna.IcpDelegujicihoOl

                                End With

                        End Select

                        ' PocDg counts the entries in Dg. The first becomes Diagnoza and the rest
                        ' fill OstatniDiagnozy, shifted down by one. E.g. PocDg 3: Diagnoza =
                        ' Dg(0) and a = 2, so the array gets two slots, and b = 1..2 writes Dg(1)
                        ' and Dg(2) to slots 0 and 1. PocDg 1 sends no other diagnoses.
                        If MyCInt(MyStr(ePoukaz.Doklad.PocDg, True)) > 0 Then .Diagnoza = MyStr(ePoukaz.Doklad.Dg(0), True)
                        If MyCInt(MyStr(ePoukaz.Doklad.PocDg, True)) > 1 Then
                            a = MyCInt(MyStr(ePoukaz.Doklad.PocDg, True)) - 1
                            ReDim .OstatniDiagnozy(a - 1)
                            For b = 1 To MyCInt(MyStr(ePoukaz.Doklad.PocDg, True)) - 1
                                .OstatniDiagnozy(b - 1) = MyStr(ePoukaz.Doklad.Dg(b), True)
                            Next
                        End If

                        ' Both notes are optional free text, copied in MyStr form only when
                        ' present.
                        If Je_Text(ePoukaz.Doklad.Pozn) Then .Pozn = MyStr(ePoukaz.Doklad.Pozn, True)
                        If Je_Text(ePoukaz.Doklad.PoznamkaPredepisujiciProZp) Then .PoznamkaPredepisujiciProZP = MyStr(ePoukaz.Doklad.PoznamkaPredepisujiciProZp, True)
                        ' A blank DruhPojisteni is written back as "0", which maps to NEZADANO
                        ' with its Specified flag False, so the element is omitted. Codes 1 to 4
                        ' map in order to VEREJNE, SMLUVNI_PRIPOJISTENI, CESTOVNI_PRIPOJISTENI and
                        ' POJISTENI_EU. Other text leaves the flag at its default.
                        If Neni_Text(MyStr(ePoukaz.Doklad.DruhPojisteni, True)) Then ePoukaz.Doklad.DruhPojisteni = "0"
                        If MyStr(ePoukaz.Doklad.DruhPojisteni, True) = "0" Then
                            .DruhPojisteni = druh_pojisteni.NEZADANO
                            .DruhPojisteniSpecified = False
                        ElseIf MyStr(ePoukaz.Doklad.DruhPojisteni, True) = "1" Then
                            .DruhPojisteni = druh_pojisteni.VEREJNE
                            .DruhPojisteniSpecified = True
                        ElseIf MyStr(ePoukaz.Doklad.DruhPojisteni, True) = "2" Then
                            .DruhPojisteni = druh_pojisteni.SMLUVNI_PRIPOJISTENI
                            .DruhPojisteniSpecified = True
                        ElseIf MyStr(ePoukaz.Doklad.DruhPojisteni, True) = "3" Then
                            .DruhPojisteni = druh_pojisteni.CESTOVNI_PRIPOJISTENI
                            .DruhPojisteniSpecified = True
                        ElseIf MyStr(ePoukaz.Doklad.DruhPojisteni, True) = "4" Then
                            .DruhPojisteni = druh_pojisteni.POJISTENI_EU
                            .DruhPojisteniSpecified = True
                        End If

                        ' A blank voucher state is stored back as "0", which gives PREDEPSANY, and
                        ' "1" gives CEKA_NA_PODKLADY. No Specified flag is set for this field, so
                        ' any other text leaves StavPoukazu at the type's default value.
                        If Neni_Text(MyStr(ePoukaz.Doklad.StavPoukazu, True)) Then ePoukaz.Doklad.StavPoukazu = "0"
                        If MyStr(ePoukaz.Doklad.StavPoukazu, True) = "0" Then
                            .StavPoukazu = ulozeni_stav_elektronickeho_poukazu.PREDEPSANY
                        ElseIf MyStr(ePoukaz.Doklad.StavPoukazu, True) = "1" Then
                            .StavPoukazu = ulozeni_stav_elektronickeho_poukazu.CEKA_NA_PODKLADY
                        End If

                        ' The approval state follows the same pattern: blank becomes "0"
                        ' (NEVYZADUJE_SCHVALENI), and "1" gives KE_SCHVALENI.
                        If Neni_Text(MyStr(ePoukaz.Doklad.StavSchvalovani, True)) Then ePoukaz.Doklad.StavSchvalovani = "0"
                        If MyStr(ePoukaz.Doklad.StavSchvalovani, True) = "0" Then
                            .StavSchvalovani = ulozeni_stav_schvalovani_poukazu.NEVYZADUJE_SCHVALENI
                        ElseIf MyStr(ePoukaz.Doklad.StavSchvalovani, True) = "1" Then
                            .StavSchvalovani = ulozeni_stav_schvalovani_poukazu.KE_SCHVALENI
                        End If
                    End With 'Doklad

                    'Zprava
                    .Zprava = New zprava_dotaz_type
                    With .Zprava
                        ' The message id, version and client software text are copied from the
                        ' input as they stand, without the Je_Text and MyStr handling used
                        ' elsewhere.
                        .ID_Zpravy = ePoukaz.Zprava.IdZpravy
                        .Verze = ePoukaz.Zprava.VerzeDr
                        ' Odeslano is the local send time in the round-trip "o" format, which
                        ' includes the local UTC offset.
                        .Odeslano = Now.ToString("o")
                        .SW_Klienta = ePoukaz.Zprava.SwKlienta
                    End With
                End With 'dotaz
                retVal = Dotaz
            Catch ex As Exception
                ' Any failure is logged, recorded through Zapis_Chyby_do_Answer_TMP under this
                ' function's name, and turned into Nothing. Input fields already defaulted before
                ' the failure stay changed.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_ZalozitPoukazDotaz")
                retVal = Nothing
            End Try

            Return retVal
        End Function

        ''' <summary>
        ''' One item of the request from zpl, for every voucher type. zpl is passed ByRef because a blank
        ''' Uhrada is written back into it as "0".
        ''' </summary>
        Private Shared Function Fill_Zpl(ByRef zpl As TypZpl) As ulozeni_poukaz_zdrav_prostredek_epo_type
            Dim retVal As New ulozeni_poukaz_zdrav_prostredek_epo_type
            With retVal
                ' Text fields are copied only when present. Mnozstvi is parsed with
                ' Convert.ToDecimal under the current culture, and no Specified flag is set for
                ' it.
                If Je_Text(zpl.Kod) Then .Kod = MyStr(zpl.Kod, True)
                If Je_Text(zpl.Nazev) Then .Nazev = MyStr(zpl.Nazev, True)
                If Je_Text(zpl.Skupina) Then .Skupina = MyStr(zpl.Skupina, True)
                If Je_Text(zpl.Mnozstvi) Then .Mnozstvi = Convert.ToDecimal(MyStr(zpl.Mnozstvi, True))
                If Je_Text(zpl.Mj) Then .MJ = MyStr(zpl.Mj, True)  'Zda nevadi male nebo velke mj
                ' Uhrada codes 0 to 7 map in order to PACIENT, UHR1, UHR2, UHR3, PACIENT_ZAM,
                ' UHR1_ZAM, UHR2_ZAM and UHR3_ZAM. A blank code becomes "0" in the caller's item,
                ' so PACIENT is the default. Any other text leaves .Uhrada at its default.
                If Neni_Text(MyStr(zpl.Uhrada, True)) Then zpl.Uhrada = "0"
                If MyStr(zpl.Uhrada, True) = "0" Then
                    .Uhrada = uhrada_type.PACIENT
                ElseIf MyStr(zpl.Uhrada, True) = "1" Then
                    .Uhrada = uhrada_type.UHR1
                ElseIf MyStr(zpl.Uhrada, True) = "2" Then
                    .Uhrada = uhrada_type.UHR2
                ElseIf MyStr(zpl.Uhrada, True) = "3" Then
                    .Uhrada = uhrada_type.UHR3
                ElseIf MyStr(zpl.Uhrada, True) = "4" Then
                    .Uhrada = uhrada_type.PACIENT_ZAM
                ElseIf MyStr(zpl.Uhrada, True) = "5" Then
                    .Uhrada = uhrada_type.UHR1_ZAM
                ElseIf MyStr(zpl.Uhrada, True) = "6" Then
                    .Uhrada = uhrada_type.UHR2_ZAM
                ElseIf MyStr(zpl.Uhrada, True) = "7" Then
                    .Uhrada = uhrada_type.UHR3_ZAM
                End If
                ' Only "1" sets Nezamenovat. NezamenovatSpecified is set on both paths, so the
                ' flag is always sent, as False for blank or any other text.
                If MyStr(zpl.Nezamenovat, True) = "1" Then
                    .Nezamenovat = True
                    .NezamenovatSpecified = True
                Else
                    .Nezamenovat = False
                    .NezamenovatSpecified = True
                End If
                ' ID_ZP_Zdroj is parsed with Convert.ToInt64, and non-numeric text throws. This
                ' helper has no Try, so the exception ends in the Catch of
                ' Fill_ZalozitPoukazDotaz.
                If Je_Text(zpl.IdZpZdroj) Then .ID_ZP_Zdroj = Convert.ToInt64(MyStr(zpl.IdZpZdroj, True))
            End With
            Return retVal
        End Function

        ''' <summary>One eye of the optical voucher; the deviations are codes in their enum's order from 0.</summary>
        Private Shared Function Fill_Oko(ByVal oko As TypOko) As ulozeni_oko_type
            Dim retVal As New ulozeni_oko_type
            With retVal
                ' Every field is optional, and its Specified flag is set only when text was given.
                ' SferaDioptrie, CylindrDp, Addice, both prism deviations and PrismaDp are parsed
                ' as decimals under the current culture. CylindrOsa, both deviation directions and
                ' PrismaBasis go through MyCInt. A parse error propagates to the caller's Catch,
                ' since there is no Try here.
                If Je_Text(oko.SferaDioptrie) Then .SferaDioptrie = Convert.ToDecimal(MyStr(oko.SferaDioptrie, True)) : .SferaDioptrieSpecified = True
                If Je_Text(oko.CylindrDp) Then .CylindrDP = Convert.ToDecimal(MyStr(oko.CylindrDp, True)) : .CylindrDPSpecified = True
                If Je_Text(oko.CylindrOsa) Then .CylindrOsa = MyCInt(oko.CylindrOsa) : .CylindrOsaSpecified = True
                If Je_Text(oko.Addice) Then .Addice = Convert.ToDecimal(MyStr(oko.Addice, True)) : .AddiceSpecified = True
                If Je_Text(oko.OdchylkaVertikalni) Then .OdchylkaVertikalni = MyCInt(oko.OdchylkaVertikalni) : .OdchylkaVertikalniSpecified = True
                If Je_Text(oko.OdchylkaVertikalniPrisma) Then .OdchylkaVertikalniPrisma = Convert.ToDecimal(MyStr(oko.OdchylkaVertikalniPrisma, True)) : .OdchylkaVertikalniPrismaSpecified = True
                If Je_Text(oko.OdchylkaHorizontalni) Then .OdchylkaHorizontalni = MyCInt(oko.OdchylkaHorizontalni) : .OdchylkaHorizontalniSpecified = True
                If Je_Text(oko.OdchylkaHorizontalniPrisma) Then .OdchylkaHorizontalniPrisma = Convert.ToDecimal(MyStr(oko.OdchylkaHorizontalniPrisma, True)) : .OdchylkaHorizontalniPrismaSpecified = True
                If Je_Text(oko.PrismaDp) Then .PrismaDP = Convert.ToDecimal(MyStr(oko.PrismaDp, True)) : .PrismaDPSpecified = True
                If Je_Text(oko.PrismaBasis) Then .PrismaBasis = MyCInt(oko.PrismaBasis) : .PrismaBasisSpecified = True
            End With
            Return retVal
        End Function


#End Region

    End Class
End Namespace
