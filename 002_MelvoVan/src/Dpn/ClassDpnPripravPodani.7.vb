' Checks a prepared submission record field by field and normalizes its 0/1 flags in place,
' reporting the first problem it finds. The header, insured person, employer and doctor fields are
' checked first. Then one branch runs, chosen by the part number in the header, followed by the
' printing and sending parameters. Every failing check stores a Czech message in a local variable
' and returns False at once. A single Finally block hands that message, or an exception's message,
' to Zapis_Chyby_do_Answer_TMP, so each failed call writes exactly one message.
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Dpn


Namespace Dpn


Partial Public Class ClassDpnPripravPodani

    ''' <summary>
    ''' Returns True only when every check for the record's part passes. Because the record is
    ''' passed ByRef, flag rewrites such as OprPod, PracUraz or PovolVych reach the caller's
    ''' variable. Rewrites done before a failing check are not rolled back, so a False result can
    ''' still leave some flags already changed.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnPripravPodani(ByRef dpnPripravPodani As TypDpnPripravPodani) As Boolean
        ' Holds the message for the first failed check. It stays empty on the success path, which
        ' is how the Finally block tells success from failure without looking at the return value.
        Dim retText As String = ""
        ' Holds day differences in the date-gap checks. It is also reused as the loop index for
        ' the five daily outing intervals and the ten control dates.
        Dim Pocet_Dnu As Integer = 0
        ' Each Return False inside this Try still runs the Finally block below, so the message
        ' written just before the Return is always logged.
        Try
            With dpnPripravPodani.HlavickaDpn
                ' Only parts 1, 3, 4 and 5 pass; 2 is refused. This check is what lets the Select
                ' Case further down work without a Case Else, because every value that gets that
                ' far matches one of its four branches. VB's Or evaluates all four MyCInt calls
                ' even when the first one already matches.
                If Not (MyCInt(.DilDpn) = 1 Or MyCInt(.DilDpn) = 3 Or MyCInt(.DilDpn) = 4 Or MyCInt(.DilDpn) = 5) Then
                    retText = "Špatné číslo dílu neschopenky (musí být 1,3,4 nebo 5 (není 2))."
                    Return False
                End If
                If Not Je_Text(.SuklSn) Then
                    retText = "Schází sériové číslo SÚKL certifikátu."
                    Return False
                End If
                ' VB's And does not short-circuit, so Len is evaluated even when Vsechno_Cislice
                ' fails. Both conditions must hold: seven digits such as "1234567" fail on length,
                ' and "1234567A" fails on the digit test. The IČO check below follows the same
                ' pattern.
                If Not (Vsechno_Cislice(.IcpE) And Len(.IcpE) = 8) Then
                    retText = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                    Return False
                End If
                If Not Je_Text(.PriJmeLek) Then
                    retText = "Schází jméno a příjmení lékaře organizace."
                    Return False
                End If
                If Not Je_Text(.NazOrd) Then
                    retText = "Schází název organizace."
                    Return False
                End If
                If Not (Vsechno_Cislice(.Ico) And Len(.Ico) = 8) Then
                    retText = "Schází nebo chybně zadané IČO (8 číslic)."
                    Return False
                End If
                ' The insurer code is compared as an exact string against six literal codes, so
                ' this step does no trimming or numeric conversion. A value like "101 " or "0101"
                ' is rejected.
                If Not (.SpravcePoj = "101" Or .SpravcePoj = "102" Or .SpravcePoj = "103" Or .SpravcePoj = "104" Or .SpravcePoj = "105" Or .SpravcePoj = "199") Then
                    retText = "Chybně zadaný správce pojištění (101,102,103,104,105,199)."
                    Return False
                End If
                ' The value goes through MyStr first, and the result is judged by
                ' Test_CislaRozhodnuti. The accepted shapes are the ones spelled out in the error
                ' text.
                If Not Test_CislaRozhodnuti(MyStr(.CisloRozh, True)) Then
                    retText = "Chybně zadané číslo rozhodnutí (18 číslic nebo 1 písmeno E-Z vyjma K + 7 číslic)."
                    Return False
                End If
                ' Collapses the correction flag to "0" or "1": anything but an exact "1",
                ' including an empty string, becomes "0". The date-gap checks in parts 1 and 3
                ' test OprPod = "0", so they depend on this step having run first.
                If .OprPod <> "1" Then .OprPod = "0"
            End With
            ' The patient's first name, surname and birth number are only required to be present.
            ' Their format is not checked here.
            With dpnPripravPodani.Pojistenec
                If Not Je_Text(.Jme) Then
                    retText = "Schází jméno pacienta."
                    Return False
                End If
                If Not Je_Text(.Pri) Then
                    retText = "Schází příjmení pacienta."
                    Return False
                End If
                If Not Je_Text(.Rc) Then
                    retText = "Schází rodné číslo pacienta."
                    Return False
                End If
            End With
            ' The residence address and the employer block are required only for parts 1 and 3.
            ' Parts 4 and 5 skip them entirely.
            If MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn) = 1 Or MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn) = 3 Then
                With dpnPripravPodani.AdresaMistaPobytu
                    If Not Je_Text(.Uli) Then
                        retText = "Schází ulice v adrese místa pobytu pacienta."
                        Return False
                    End If
                    ' Presence is tested before the digits-only test, so a blank house number gets
                    ' the "missing" message instead of the "digits only" one.
                    If Not Je_Text(.CisPop) Then
                        retText = "Schází číslo popisné v adrese místa pobytu pacienta."
                        Return False
                    End If
                    If Not Vsechno_Cislice(.CisPop) Then
                        retText = "V číslu popisném v adrese místa pobytu pacienta smí být pouze číslice."
                        Return False
                    End If
                    ' Caps the house number at four characters. Since the value has already passed
                    ' Vsechno_Cislice, this means at most four digits: "1234" passes, "12345"
                    ' fails.
                    If Len(.CisPop) > 4 Then
                        retText = "V číslu popisném v adrese místa pobytu pacienta smí být max. 4 číslice."
                        Return False
                    End If
                    ' The orientation number goes to Test_CisOri with no presence check first.
                    ' Whether a blank value is accepted is therefore decided entirely by
                    ' Test_CisOri.
                    If Not Test_CisOri(.CisOri) Then
                        retText = "Chybně zadané orientační číslo v adrese místa pobytu pacienta (max. 4 číslice nebo max. 3 číslice a jedno písmeno bez diakritiky)."
                        Return False
                    End If
                    If Not Je_Text(.NazObce) Then
                        retText = "Schází název obce v adrese místa pobytu pacienta."
                        Return False
                    End If
                    If Not Je_Text(.Psc) Then
                        retText = "Schází PSČ v adrese místa pobytu pacienta."
                        Return False
                    End If
                    If Not Je_Text(.KodStatu) Then
                        retText = "Schází kód státu v adrese místa pobytu pacienta."
                        Return False
                    End If
                End With
                ' The employer's name and profession must be present. Its address is then held to
                ' the same rules as the residence address above, in the same order.
                With dpnPripravPodani.Zamestnani
                    If Not Je_Text(.Nazev) Then
                        retText = "Schází název zaměstnavatele pacienta."
                        Return False
                    End If
                    If Not Je_Text(.Profese) Then
                        retText = "Schází název profese pacienta."
                        Return False
                    End If
                    With .Adresa
                        If Not Je_Text(.Uli) Then
                            retText = "Schází ulice v adrese zaměstnavatele pacienta."
                            Return False
                        End If
                        If Not Je_Text(.CisPop) Then
                            retText = "Schází číslo popisné v adrese zaměstnavatele pacienta."
                            Return False
                        End If
                        If Not Vsechno_Cislice(.CisPop) Then
                            retText = "V číslu popisném v adrese zaměstnavatele pacienta smí být pouze číslice."
                            Return False
                        End If
                        If Len(.CisPop) > 4 Then
                            retText = "V číslu popisném v adrese zaměstnavatele pacienta smí být max. 4 číslice."
                            Return False
                        End If
                        If Not Test_CisOri(.CisOri) Then
                            retText = "Chybně zadané orientační číslo v adrese zaměstnavatele pacienta (max. 4 číslice nebo max. 3 číslice a jedno písmeno bez diakritiky)."
                            Return False
                        End If
                        If Not Je_Text(.NazObce) Then
                            retText = "Schází název obce v adrese zaměstnavatele pacienta."
                            Return False
                        End If
                        If Not Je_Text(.Psc) Then
                            retText = "Schází PSČ v adrese zaměstnavatele pacienta."
                            Return False
                        End If
                        If Not Je_Text(.KodStatu) Then
                            retText = "Schází kód státu v adrese zaměstnavatele pacienta."
                            Return False
                        End If
                    End With
                End With
            End If
            ' Each branch validates the sub-structure that belongs to its part. The data held in
            ' the other parts' sub-structures is not examined.
            Select Case MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn)   'Podle hodnota záznamu Díl DPN řešíme kontroly v poli
                Case 1
                    With dpnPripravPodani.PracovniNeschopnostZacatek
                        ' Both dates pass through Platne_Datum before any CDate call. A value that
                        ' Platne_Datum accepts but CDate cannot convert would raise an exception,
                        ' which the Catch block records.
                        If Not Platne_Datum(.DatVys, False, "") Then
                            retText = "Schází nebo chybně zadané datum vystavení začátku pracovní neschopnosti."
                            Return False
                        End If
                        If Not Platne_Datum(.DatNesOd, False, "") Then
                            retText = "Schází nebo chybně zadané datum počátku pracovní neschopnosti."
                            Return False
                        End If
                        ' The allowed gap between the start of incapacity and the issue date is
                        ' enforced only for non-correction submissions, that is when OprPod was
                        ' normalized to "0".
                        If dpnPripravPodani.HlavickaDpn.OprPod = "0" Then
                            ' Start before issue: with an issue date of the 10th and a start on
                            ' the 7th, DateDiff gives 3, which is allowed. A start on the 6th
                            ' gives 4, which is rejected.
                            If CDate(.DatNesOd) < CDate(.DatVys) Then
                                Pocet_Dnu = CInt(DateDiff(DateInterval.Day, CDate(.DatNesOd), CDate(.DatVys)))
                                If Pocet_Dnu > 3 Then
                                    retText = "Jestliže nepodáváte opravné podání počátku PN, datum počátku PN může být menší pouze o 3 dny než datum vystavení PN."
                                    Return False
                                End If
                            Else
                                ' Start after issue: a start one day after the issue date gives 1,
                                ' which is allowed. Two days after gives 2, which is rejected.
                                ' Equal dates skip both branches.
                                If CDate(.DatVys) < CDate(.DatNesOd) Then
                                    Pocet_Dnu = CInt(DateDiff(DateInterval.Day, CDate(.DatVys), CDate(.DatNesOd)))
                                    If Pocet_Dnu > 1 Then
                                        retText = "Datum neschopen práce od nesmí být vetší než datum vystavení PN o více než 1 den."
                                        Return False
                                    End If
                                End If
                            End If
                        End If
                        ' The diagnosis code must be present and at least three characters long.
                        ' Only its length is checked, not its content.
                        If Je_Text(.Dg) Then
                            If Len(.Dg) < 3 Then
                                retText = "Kód diagnózy začátku PN musí obsahovat nejméně 3 znaky."
                                Return False
                            End If
                        Else
                            retText = "Schází kód diagnózy začátku PN."
                            Return False
                        End If
                        ' All four identifying fields of the issuing doctor are required in part
                        ' 1.
                        With .LekarVystavil
                            If Not Je_Text(.NazevPzs) Then
                                retText = "Schází název zdr. zařízení lékaře, který vystavil RDPN."
                                Return False
                            End If
                            If Not Je_Text(.IcoPzs) Then
                                retText = "Schází IČO lékaře, který vystavil RDPN."
                                Return False
                            End If
                            If Not Je_Text(.Icpe) Then
                                retText = "Schází IČPE lékaře, který vystavil RDPN."
                                Return False
                            End If
                            If Not Je_Text(.JmeLek) Then
                                retText = "Schází jméno lékaře, který vystavil RDPN."
                                Return False
                            End If
                        End With
                        ' NemUrz is compared through UCase, so "urz" or "Nem" are accepted, but
                        ' the stored value keeps its original case.
                        With .UpresneniNeschopnosti
                            'Příznak diagnóza z důvodu nemoci nebo úrazu
                            'NEM - v případě NEM jsou další údaje zadány jako 0
                            'URZ - v případě URZ jsou možné všechny kombinace 0 nebo 1
                            If UCase(.NemUrz) <> "URZ" And UCase(.NemUrz) <> "NEM" Then
                                retText = "Chybně zadaný kód druhu nemoci (URZ/NEM)."
                                Return False
                            Else
                                If UCase(.NemUrz) = "NEM" Then
                                    .PracUraz = "0"
                                    .UrazJOs = "0"
                                    .AlkOma = "0"
                                Else
                                    ' Under URZ each of the three flags is collapsed to "0" or
                                    ' "1": empty or "0" gives "0", and any other text, such as "2"
                                    ' or "A", gives "1". VB's Or evaluates both operands.
                                    If Not Je_Text(.PracUraz) Or .PracUraz = "0" Then
                                        .PracUraz = "0"
                                    Else
                                        .PracUraz = "1"
                                    End If
                                    If Not Je_Text(.UrazJOs) Or .UrazJOs = "0" Then
                                        .UrazJOs = "0"
                                    Else
                                        .UrazJOs = "1"
                                    End If
                                    If Not Je_Text(.AlkOma) Or .AlkOma = "0" Then
                                        .AlkOma = "0"
                                    Else
                                        .AlkOma = "1"
                                    End If
                                End If
                            End If
                        End With
                        ' The outing block is optional. The date OD may be left blank, but a DO
                        ' date is only allowed together with an OD date, and any date that is
                        ' given must pass Platne_Datum.
                        With .Vychazky
                            If Je_Text(.DatVychOd) Then
                                If Not Platne_Datum(.DatVychOd, False, "") Then
                                    retText = "Chybně zadané datum vycházek OD: !"
                                    Return False
                                End If
                            End If
                            If Not Je_Text(.DatVychOd) And Je_Text(.DatVychDo) Then
                                retText = "Zadáváte-li datum vycházek DO:, musíte zadat i datum vycházek OD: !"
                                Return False
                            End If
                            If Je_Text(.DatVychDo) Then
                                If Not Platne_Datum(.DatVychDo, False, "") Then
                                    retText = "Chybně zadané datum vycházek DO: !"
                                    Return False
                                End If
                            End If
                            ' The range check uses a strict greater-than, so OD equal to DO is
                            ' accepted as a single-day range.
                            If Platne_Datum(.DatVychOd, False, "") And Platne_Datum(.DatVychDo, False, "") Then
                                If CDate(.DatVychOd) > CDate(.DatVychDo) Then
                                    retText = "Datum vycházek OD: nesmí být větší než datum vycházek DO: !"
                                    Return False
                                End If
                            End If
                            ' Once a valid OD date exists, Prazdne_Casy must report that at least
                            ' one daily time interval is filled in.
                            If Platne_Datum(.DatVychOd, False, "") And Prazdne_Casy(.VychDen) Then
                                retText = "Zadáváte-li datum vycházek OD:, musíte zadat alespoň jeden denní časový interval !"
                                Return False
                            End If
                            If Platne_Datum(.DatVychOd, False, "") Then
                                With .VychDen
                                    ' Walks the five daily interval slots, indexes 0 to 4.
                                    ' Messages number them from 1 through MyStr(Pocet_Dnu + 1), so
                                    ' index 0 is reported as "1.".
                                    For Pocet_Dnu = 0 To 4
                                        ' Each time must be accepted by Platny_Cas in the HH:mm:ss
                                        ' format before CDate is applied to it in the comparison
                                        ' below.
                                        If Not Platny_Cas(.Od_(Pocet_Dnu), True, "HH:mm:ss") Then
                                            retText = "Chybně zadaný čas " & MyStr((Pocet_Dnu + 1), True) & ". vycházky OD:"
                                            Return False
                                        End If
                                        If Not Platny_Cas(.Do_(Pocet_Dnu), True, "HH:mm:ss") Then
                                            retText = "Chybně zadaný čas " & MyStr((Pocet_Dnu + 1), True) & ". vycházky DO:"
                                            Return False
                                        End If
                                        ' A slot with both times needs OD strictly before DO:
                                        ' 08:00:00–08:00:00 is rejected, while 08:00:00–10:00:00
                                        ' passes. A slot with only one time is rejected. A slot
                                        ' with neither time is skipped.
                                        If Je_Text(.Od_(Pocet_Dnu)) And Je_Text(.Do_(Pocet_Dnu)) Then
                                            If Not (CDate(.Od_(Pocet_Dnu)) < CDate(.Do_(Pocet_Dnu))) Then
                                                retText = "Chybná kombinace časů " & MyStr((Pocet_Dnu + 1), True) & ". vycházky."
                                                Return False
                                            End If
                                        ElseIf (Not Je_Text(.Od_(Pocet_Dnu))) And Je_Text(.Do_(Pocet_Dnu)) Then
                                            retText = "Schází zadání času od: " & MyStr((Pocet_Dnu + 1), True) & ". vycházky."
                                            Return False
                                        ElseIf Je_Text(.Od_(Pocet_Dnu)) And (Not Je_Text(.Do_(Pocet_Dnu))) Then
                                            retText = "Schází zadání času do: " & MyStr((Pocet_Dnu + 1), True) & ". vycházky."
                                            Return False
                                        End If
                                    Next
                                End With
                            End If
                        End With
                    End With
                ' Part 3 repeats the part-1 checks on its own sub-structure: start dates, the
                ' start gap, the diagnosis, the issuing doctor and the NEM/URZ flags. It then adds
                ' the end-of-incapacity fields.
                Case 3
                    With dpnPripravPodani.PracovniNeschopnostUkonceni
                        If Not Platne_Datum(.DatVys, False, "") Then
                            retText = "Schází nebo chybně zadané datum vystavení začátku pracovní neschopnosti."
                            Return False
                        End If
                        If Not Platne_Datum(.DatNesOd, False, "") Then
                            retText = "Schází nebo chybně zadané datum počátku pracovní neschopnosti."
                            Return False
                        End If
                        ' The same start-gap rule as in part 1 applies, again only when OprPod is
                        ' "0".
                        If dpnPripravPodani.HlavickaDpn.OprPod = "0" Then
                            If CDate(.DatNesOd) < CDate(.DatVys) Then
                                Pocet_Dnu = CInt(DateDiff(DateInterval.Day, CDate(.DatNesOd), CDate(.DatVys)))
                                If Pocet_Dnu > 3 Then
                                    retText = "Jestliže nepodáváte opravné podání počátku PN, datum počátku PN může být menší pouze o 3 dny než datum vystavení PN."
                                    Return False
                                End If
                            Else
                                If CDate(.DatVys) < CDate(.DatNesOd) Then
                                    Pocet_Dnu = CInt(DateDiff(DateInterval.Day, CDate(.DatVys), CDate(.DatNesOd)))
                                    If Pocet_Dnu > 1 Then
                                        retText = "Datum neschopen práce od nesmí být vetší než datum vystavení PN o více než 1 den."
                                        Return False
                                    End If
                                End If
                            End If
                        End If
                        If Je_Text(.Dg) Then
                            If Len(.Dg) < 3 Then
                                retText = "Kód diagnózy začátku PN musí obsahovat nejméně 3 znaky."
                                Return False
                            End If
                        Else
                            retText = "Schází kód diagnózy začátku PN."
                            Return False
                        End If
                        With .LekarVystavil
                            If Not Je_Text(.NazevPzs) Then
                                retText = "Schází název zdr. zařízení lékaře, který vystavil RDPN."
                                Return False
                            End If
                            If Not Je_Text(.IcoPzs) Then
                                retText = "Schází IČO lékaře, který vystavil RDPN."
                                Return False
                            End If
                            If Not Je_Text(.Icpe) Then
                                retText = "Schází IČPE lékaře, který vystavil RDPN."
                                Return False
                            End If
                            If Not Je_Text(.JmeLek) Then
                                retText = "Schází jméno lékaře, který vystavil RDPN."
                                Return False
                            End If
                        End With
                        With .UpresneniNeschopnosti
                            'Příznak diagnóza z důvodu nemoci nebo úrazu
                            'NEM - v případě NEM jsou další údaje zadány jako 0
                            'URZ - v případě URZ jsou možné všechny kombinace 0 nebo 1
                            If UCase(.NemUrz) <> "URZ" And UCase(.NemUrz) <> "NEM" Then
                                retText = "Chybně zadaný kód druhu nemoci (URZ/NEM)."
                                Return False
                            Else
                                If UCase(.NemUrz) = "NEM" Then
                                    .PracUraz = "0"
                                    .UrazJOs = "0"
                                    .AlkOma = "0"
                                Else
                                    If Not Je_Text(.PracUraz) Or .PracUraz = "0" Then
                                        .PracUraz = "0"
                                    Else
                                        .PracUraz = "1"
                                    End If
                                    If Not Je_Text(.UrazJOs) Or .UrazJOs = "0" Then
                                        .UrazJOs = "0"
                                    Else
                                        .UrazJOs = "1"
                                    End If
                                    If Not Je_Text(.AlkOma) Or .AlkOma = "0" Then
                                        .AlkOma = "0"
                                    Else
                                        .AlkOma = "1"
                                    End If
                                End If
                            End If
                        End With
                        ' The end-issue date must be valid before it is compared with Now and with
                        ' DatNesDo below.
                        If Not Platne_Datum(.DatVysUkon, False, "") Then
                            retText = "Schází nebo chybně zadané datum vystavení ukončení pracovní neschopnosti."
                            Return False
                        End If
                        ' The comparison is against Now, which includes the time of day. A
                        ' date-only value for today converts to midnight, so today passes and
                        ' tomorrow fails.
                        If CDate(.DatVysUkon) > Now Then
                            retText = "Datum vystavení ukončení pracovní neschopnosti nesmí být větší než aktuální datum."
                            Return False
                        End If
                        If Not Platne_Datum(.DatNesDo, False, "") Then
                            retText = "Schází nebo chybně zadané datum ukončení pracovní neschopnosti."
                            Return False
                        End If
                        ' The end date may be later than the end-issue date by at most three days.
                        ' With the end issued on the 10th, an end on the 13th gives 3 and passes,
                        ' while the 14th gives 4 and fails. Earlier end dates are not limited
                        ' here.
                        If CDate(.DatNesDo) > CDate(.DatVysUkon) Then
                            Pocet_Dnu = CInt(DateDiff(DateInterval.Day, CDate(.DatVysUkon), CDate(.DatNesDo)))
                            If Pocet_Dnu > 3 Then
                                retText = "Datum neschopen DO: nesmí být vyšší než datum vystavení ukončení o více než 3 dny."
                                Return False
                            End If
                        End If
                        ' The end must not come before the start. Equal dates are allowed, for a
                        ' one-day incapacity.
                        If CDate(.DatNesDo) < CDate(.DatNesOd) Then
                            retText = "Datum neschopen DO: nesmí být menší než datum neschopen OD:"
                            Return False
                        End If
                        ' The closing diagnosis follows the same presence and three-character rule
                        ' as the starting one.
                        If Je_Text(.DgKonec) Then
                            If Len(.DgKonec) < 3 Then
                                retText = "Kód diagnózy ukončení PN musí obsahovat nejméně 3 znaky."
                                Return False
                            End If
                        Else
                            retText = "Schází kód diagnózy ukončení PN."
                            Return False
                        End If
                        ' All four fields of the doctor who decided on the end are required.
                        With .LekarRozhodl
                            If Not Je_Text(.NazevPzs) Then
                                retText = "Schází název zdr. zařízení lékaře, který rozhodl o ukončení DPN."
                                Return False
                            End If
                            If Not Je_Text(.IcoPzs) Then
                                retText = "Schází IČO lékaře, který rozhodl o ukončení DPN."
                                Return False
                            End If
                            If Not Je_Text(.Icpe) Then
                                retText = "Schází IČPE lékaře, který rozhodl o ukončení DPN."
                                Return False
                            End If
                            If Not Je_Text(.JmeLek) Then
                                retText = "Schází jméno lékaře, který rozhodl o ukončení DPN."
                                Return False
                            End If
                        End With
                    End With
                ' Part 4 needs two valid dates and the confirming doctor's four fields.
                Case 4
                    With dpnPripravPodani.PracovniNeschopnostTrvani
                        If Not Platne_Datum(.DatVysPtdpn, False, "") Then
                            retText = "Chybně zadané datum vystavení potvrzení o trvání DPN."
                            Return False
                        End If
                        If Not Platne_Datum(.DatVysKeDni, False, "") Then
                            retText = "Chybně zadané datum, ke kterému trvá DPN."
                            Return False
                        End If
                        With .LekarPotvrdil
                            If Not Je_Text(.NazevPzs) Then
                                retText = "Schází název zdr. zařízení lékaře, který potvrdil trvání DPN."
                                Return False
                            End If
                            If Not Je_Text(.IcoPzs) Then
                                retText = "Schází IČO lékaře, který potvrdil trvání DPN."
                                Return False
                            End If
                            If Not Je_Text(.Icpe) Then
                                retText = "Schází IČPE lékaře, který potvrdil trvání DPN."
                                Return False
                            End If
                            If Not Je_Text(.JmeLek) Then
                                retText = "Schází jméno lékaře, který potvrdil trvání DPN."
                                Return False
                            End If
                        End With
                        ' Unlike the required dates above, this date is checked with True as the
                        ' second Platne_Datum argument. The same argument is used for the ten
                        ' optional control dates in Param.
                        If Not Platne_Datum(.DatPravTrvDo, True, "") Then
                            retText = "Chybně zadané datum pravděpodobné doby trvání DPN do: !"
                            Return False
                        End If
                    End With
                ' Part 5 consists of independent change blocks. Apart from the doctor's IČPE and
                ' name, each block is validated only when its own fields or flags are filled in.
                Case 5
                    With dpnPripravPodani.HlaOseLek
                        ' Only the IČPE and the name are required here. The facility name and IČO
                        ' of this doctor are not checked.
                        With .LekarVystavil
                            If Not Je_Text(.Icpe) Then
                                retText = "Schází IČPE lékaře, který vystavuje HOL."
                                Return False
                            End If
                            If Not Je_Text(.JmeLek) Then
                                retText = "Schází jméno lékaře, který vystavil RDPN1."
                                Return False
                            End If
                        End With
                        ' Each validity date is checked only if it is present. When at least one
                        ' of them is valid, the address becomes mandatory through the branch
                        ' below.
                        With .ZmenaMistaPobytu
                            If Je_Text(.PlatOd) Then
                                If Not Platne_Datum(.PlatOd, False, "") Then
                                    retText = "Chybně zadané datum platnosti změny místa pobytu OD: !"
                                    Return False
                                End If
                            End If
                            If Je_Text(.PlatDo) Then
                                If Not Platne_Datum(.PlatDo, False, "") Then
                                    retText = "Chybně zadané datum platnosti změny místa pobytu DO: !"
                                    Return False
                                End If
                            End If
                            ' With a valid OD or DO date, the house number, orientation number,
                            ' town, postcode and country code are required. The street is not
                            ' required, so an address without a street passes.
                            If Platne_Datum(.PlatOd, False, "") Or Platne_Datum(.PlatDo, False, "") Then
                                If Not Je_Text(.CisPop) Then
                                    retText = "Schází číslo popisné v adrese změny místa pobytu pacienta."
                                    Return False
                                End If
                                If Not Vsechno_Cislice(.CisPop) Then
                                    retText = "V číslu popisném v adrese změny místa pobytu pacienta smí být pouze číslice."
                                    Return False
                                End If
                                If Len(.CisPop) > 4 Then
                                    retText = "V číslu popisném v adrese změny místa pobytu pacienta smí být max. 4 číslice."
                                    Return False
                                End If
                                If Not Test_CisOri(.CisOri) Then
                                    retText = "Chybně zadané orientační číslo v adrese změny místa pobytu pacienta (max. 4 číslice nebo max. 3 číslice a jedno písmeno bez diakritiky)."
                                    Return False
                                End If
                                If Not Je_Text(.NazObce) Then
                                    retText = "Schází název obce, změny místa pobytu."
                                    Return False
                                End If
                                If Not Je_Text(.Psc) Then
                                    retText = "Schází PSČ obce, změny místa pobytu."
                                    Return False
                                End If
                                If Not Je_Text(.KodStatu) Then
                                    retText = "Schází kód státu, změny místa pobytu."
                                    Return False
                                End If
                            Else
                                ' Without valid dates, the same address rules apply as soon as any
                                ' address field, including the street or Dodat, is filled in. A
                                ' completely blank address passes.
                                If Je_Text(.Uli) Or Je_Text(.CisPop) Or Je_Text(.CisOri) Or Je_Text(.NazObce) Or Je_Text(.Dodat) Or Je_Text(.Psc) Or Je_Text(.KodStatu) Then
                                    If Not Je_Text(.CisPop) Then
                                        retText = "Schází číslo popisné v adrese změny místa pobytu pacienta."
                                        Return False
                                    End If
                                    If Not Vsechno_Cislice(.CisPop) Then
                                        retText = "V číslu popisném v adrese změny místa pobytu pacienta smí být pouze číslice."
                                        Return False
                                    End If
                                    If Len(.CisPop) > 4 Then
                                        retText = "V číslu popisném v adrese změny místa pobytu pacienta smí být max. 4 číslice."
                                        Return False
                                    End If
                                    If Not Test_CisOri(.CisOri) Then
                                        retText = "Chybně zadané orientační číslo v adrese změny místa pobytu pacienta (max. 4 číslice nebo max. 3 číslice a jedno písmeno bez diakritiky)."
                                        Return False
                                    End If
                                    If Not Je_Text(.NazObce) Then
                                        retText = "Schází název obce, změny místa pobytu."
                                        Return False
                                    End If
                                    If Not Je_Text(.Psc) Then
                                        retText = "Schází PSČ obce, změny místa pobytu."
                                        Return False
                                    End If
                                    If Not Je_Text(.KodStatu) Then
                                        retText = "Schází kód státu, změny místa pobytu."
                                        Return False
                                    End If
                                End If
                            End If
                        End With
                        ' The diagnosis code and its change date go together. A code needs a valid
                        ' date and at least three characters, and a date without a code is
                        ' rejected.
                        With .ZmenaDiagnozy
                            If Je_Text(.Dg) Then
                                If Len(.Dg) < 3 Then
                                    retText = "Kód změny diagnózy musí obsahovat nejméně 3 znaky."
                                    Return False
                                End If
                                If Not Platne_Datum(.DatZme, False, "") Then
                                    retText = "Schází nebo chybně zadané datum změny kódu diagnózy."
                                    Return False
                                End If
                            Else
                                If Je_Text(.DatZme) Then
                                    retText = "Zadáváte-li datum změny kódu diagnózy, musíte zadat i kód diagnózy."
                                    Return False
                                End If
                            End If
                        End With
                        ' Collapses the flag so that anything but an exact "1" is stored as "0".
                        With .PoruseniLecebnehoRezimu
                            If .PorusLecRez <> "1" Then
                                .PorusLecRez = "0"
                            End If
                        End With
                        ' The flag is collapsed the same way, and its date is checked for validity
                        ' only when it is given.
                        With .PredaniDoPece
                            If .PredDoPece <> "1" Then
                                .PredDoPece = "0"
                            End If
                            If Je_Text(.DatZme) Then
                                If Not Platne_Datum(.DatZme, False, "") Then
                                    retText = "Chybně zadané datum propuštění z péče."
                                    Return False
                                End If
                            End If
                        End With
                        ' The takeover flag and its date follow the same pattern as the handover
                        ' block above.
                        With .PrevzetiDoPece
                            If .PrevDoPece <> "1" Then
                                .PrevDoPece = "0"
                            End If
                            If Je_Text(.DatZme) Then
                                If Not Platne_Datum(.DatZme, False, "") Then
                                    retText = "Chybně zadané datum propuštění z péče."
                                    Return False
                                End If
                            End If
                            With .LekarPredal
                                ' The handing-over doctor is optional as a whole. Once any of the
                                ' four fields is filled in, the IČPE and the name become required,
                                ' while the facility name and IČO stay optional.
                                If Je_Text(.NazevPzs) Or Je_Text(.IcoPzs) Or Je_Text(.Icpe) Or Je_Text(.JmeLek) Then
                                    If Not Je_Text(.Icpe) Then
                                        retText = "Schází IČPE předávajícího lékaře."
                                        Return False
                                    End If
                                    If Not Je_Text(.JmeLek) Then
                                        retText = "Schází jméno předávajícího lékaře."
                                        Return False
                                    End If
                                End If
                            End With
                        End With
                        ' The changed outing schedule is validated with the same date, range and
                        ' five-slot time rules as the part-1 outings.
                        With .ZmenaVychazek
                            With .Vychazky
                                If Je_Text(.DatVychOd) Then
                                    If Not Platne_Datum(.DatVychOd, False, "") Then
                                        retText = "Chybně zadané datum změny vycházek OD: !"
                                        Return False
                                    End If
                                End If
                                If Not Je_Text(.DatVychOd) And Je_Text(.DatVychDo) Then
                                    retText = "Zadáváte-li datum změny vycházek DO:, musíte zadat i datum změny vycházek OD: !"
                                    Return False
                                End If
                                If Je_Text(.DatVychDo) Then
                                    If Not Platne_Datum(.DatVychDo, False, "") Then
                                        retText = "Chybně zadané datum změny vycházek DO: !"
                                        Return False
                                    End If
                                End If
                                If Platne_Datum(.DatVychOd, False, "") And Platne_Datum(.DatVychDo, False, "") Then
                                    If CDate(.DatVychOd) > CDate(.DatVychDo) Then
                                        retText = "Datum změny vycházek OD: nesmí být větší než datum změny vycházek DO: !"
                                        Return False
                                    End If
                                End If
                                If Platne_Datum(.DatVychOd, False, "") And Prazdne_Casy(.VychDen) Then
                                    retText = "Zadáváte-li datum změny vycházek OD:, musíte zadat alespoň jeden denní časový interval !"
                                    Return False
                                End If
                                If Platne_Datum(.DatVychOd, False, "") Then
                                    With .VychDen
                                        For Pocet_Dnu = 0 To 4
                                            If Not Platny_Cas(.Od_(Pocet_Dnu), True, "HH:mm:ss") Then
                                                retText = "Chybně zadaný čas " & MyStr((Pocet_Dnu + 1), True) & ". vycházky OD:"
                                                Return False
                                            End If
                                            If Not Platny_Cas(.Do_(Pocet_Dnu), True, "HH:mm:ss") Then
                                                retText = "Chybně zadaný čas " & MyStr((Pocet_Dnu + 1), True) & ". vycházky DO:."
                                                Return False
                                            End If
                                            If Je_Text(.Od_(Pocet_Dnu)) And Je_Text(.Do_(Pocet_Dnu)) Then
                                                If Not (CDate(.Od_(Pocet_Dnu)) < CDate(.Do_(Pocet_Dnu))) Then
                                                    retText = "Chybná kombinace časů " & MyStr((Pocet_Dnu + 1), True) & ". vycházky."
                                                    Return False
                                                End If
                                            ElseIf (Not Je_Text(.Od_(Pocet_Dnu))) And Je_Text(.Do_(Pocet_Dnu)) Then
                                                retText = "Schází zadání času od: " & MyStr((Pocet_Dnu + 1), True) & ". vycházky."
                                                Return False
                                            ElseIf Je_Text(.Od_(Pocet_Dnu)) And (Not Je_Text(.Do_(Pocet_Dnu))) Then
                                                retText = "Schází zadání času do: " & MyStr((Pocet_Dnu + 1), True) & ". vycházky."
                                                Return False
                                            End If
                                        Next
                                    End With
                                End If
                            End With
                            ' The three outing flags are collapsed to "0" or "1" before the
                            ' conflict check below, so that check compares normalized values only.
                            If .PovolVych <> "1" Then
                                .PovolVych = "0"
                            End If
                            If .ZrusVych <> "1" Then
                                .ZrusVych = "0"
                            End If
                            If .IndVych <> "1" Then
                                .IndVych = "0"
                            End If
                            ' Permitting and cancelling outings are mutually exclusive: both set
                            ' to "1" is rejected, while either one alone, or neither, passes.
                            If .PovolVych = "1" And .ZrusVych = "1" Then
                                retText = "Je povolena pouze jedna z variant: povolené nebo zrušené vycházky."
                                Return False
                            End If
                        End With
                        ' Hospitalization dates are checked only when ZmenaHosp is exactly "1".
                        ' Then the OD date is required and valid, and the DO date is optional but
                        ' must be valid if given. Any other value is rewritten to "0" and the
                        ' dates are ignored.
                        With .ZmenaHospitalizace
                            If .ZmenaHosp <> "1" Then
                                .ZmenaHosp = "0"
                            Else
                                If Je_Text(.HospOd) Then
                                    If Not Platne_Datum(.HospOd, False, "") Then
                                        retText = "Chybně zadané datum hospitalizace OD: !"
                                        Return False
                                    End If
                                Else
                                    retText = "Schází datum hospitalizace OD: !"
                                    Return False
                                End If
                                If Je_Text(.HospDo) Then
                                    If Not Platne_Datum(.HospDo, False, "") Then
                                        retText = "Chybně zadané datum hospitalizace DO: !"
                                        Return False
                                    End If
                                End If
                            End If
                        End With
                    End With
            End Select
            ' These parameters are checked for every part, after the part-specific branch has
            ' passed.
            With dpnPripravPodani.Param
                ' Walks the ten pairs of control dates, indexes 0 to 9, each checked with True as
                ' the second Platne_Datum argument. Messages number them from 1.
                For Pocet_Dnu = 0 To 9
                    If Not Platne_Datum(.DatKon(Pocet_Dnu), True, "") Then
                        retText = "Chybně zadané datum  " & MyStr((Pocet_Dnu + 1), True) & ".  kontroly."
                        Return False
                    End If
                    If Not Platne_Datum(.DatPris(Pocet_Dnu), True, "") Then
                        retText = "Chybně zadané datum  " & MyStr((Pocet_Dnu + 1), True) & ".  přístí kontroly."
                        Return False
                    End If
                Next
                ' The print and send mode must be one of the five single-character strings "0" to
                ' "4", compared exactly.
                If .CoTiskDokl <> "0" And .CoTiskDokl <> "1" And .CoTiskDokl <> "2" And .CoTiskDokl <> "3" And .CoTiskDokl <> "4" Then
                    retText = "Chybně zadaný příznak odeslání/tisku (0,1,2,3,4)."
                    Return False
                End If
                ' Modes 1, 2 and 4 need a printer name and a print method of 0, 1 or 2. Modes 0
                ' and 3 skip all printer checks.
                If .CoTiskDokl = "1" Or .CoTiskDokl = "2" Or .CoTiskDokl = "4" Then
                    If Not Je_Text(.PrintName) Then
                        retText = "Schází zadání tiskárny pro tisk dokladu."
                        Return False
                    End If
                    If .TiskS <> "0" And .TiskS <> "1" And .TiskS <> "2" Then
                        retText = "Chybně zadaný parametr způsobu tisku (0-přímý tisk, 1-vlastní tisk, 2-externí tisk)."
                        Return False
                    End If
                    ' The viewer type is validated only for print method 1. For the other methods
                    ' it is left unchecked.
                    If .TiskS = "1" Then
                        If .TypViewer <> "0" And .TypViewer <> "1" Then
                            retText = "Chybně zadaný parametr způsobu interního tisku (0-PDFViewer, 1-WebBrowser)."
                            Return False
                        End If
                    End If
                End If
                ' An empty EU flag defaults to "0" before being limited to "0" or "1". So a blank
                ' value passes, but a value such as "2" fails.
                If Not Je_Text(.Eu) Then .Eu = "0"
                If .Eu <> "0" And .Eu <> "1" Then
                    retText = "Chybně zadaná příslušnost pojištěnce (0-CZ, 1-EU)."
                    Return False
                End If
            End With
            ' Reached only when no check failed. retText is still empty, so the Finally block
            ' writes nothing.
            Return True
        Catch ex As Exception
            ' Any exception thrown inside the checks, for example a CDate conversion error,
            ' becomes the logged message, and the call returns False as a normal failure does.
            retText = ex.Message
            Return False
        Finally
            ' Runs after every Return and after the Catch. It passes the failure text and this
            ' function's name to Zapis_Chyby_do_Answer_TMP, and does nothing on success.
            If Je_Text(retText) Then
                Zapis_Chyby_do_Answer_TMP(retText, "Kontrola_Naplneni_DpnPripravPodani")
            End If
        End Try
    End Function

End Class

End Namespace
