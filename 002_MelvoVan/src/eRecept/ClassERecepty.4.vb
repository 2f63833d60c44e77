' Checks a prescription record held in the shared field _lokeRecept and normalises it in place: it
' coerces flags to "0"/"1", cuts free-text fields to fixed maximum lengths, and derives or
' defaults a few values. The single function walks the record from top to bottom: certificates and
' paths, the document dates, the patient, the prescriber, the recommending doctor, each medicine
' item with its type-specific part, then message metadata and output flags. It stops at the first
' rule that fails. Each rejection stores a Czech message in a local variable, and the Finally
' block passes any such message to Zapis_Chyby_do_Answer_TMP. Fields are rewritten as the checks
' run, so a record that fails partway through may already be partly normalised.
Imports Microsoft.VisualBasic
Imports NLog
Imports Newtonsoft.Json
Imports RestSharp.Serializers
Imports System.Security
Imports MelvoVan.Common
Imports MelvoVan.Forms
Imports MelvoVan.Forms.ModalForm
Imports MelvoVan.Konstanty
Imports MelvoVan.Logger
Imports MelvoVan.SOAPClass
Imports MelvoVan.XmlLib

Namespace eRecept
Partial Public Class ClassERecepty
    ''' <summary>
    ''' Returns True only when every rule below holds. The caller gets no message back directly,
    ''' only through what the Finally block records.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_eReceptu() As Boolean
        ' Chyba is never assigned on the success path. Each rejection sets it just before Return
        ' False, and Finally runs after that Return, so the message is still written after the
        ' result has been chosen.
        Dim Chyba As String = ""
        Try
            ' All reads and writes go to the shared field, so later code reading _lokeRecept sees
            ' the truncated and normalised values, not the originals.
            With _lokeRecept
                ' The certificate serials and subjects, the two paths and the database name are
                ' only tested for presence with Je_Text. Their format and existence are not
                ' checked.
                If Not Je_Text(.QCertSn) Then
                    Chyba = "Schází seriové číslo kvalifikovaného certifikátu !"
                    Return False
                End If
                If Not Je_Text(.QCertSubj) Then
                    Chyba = "Schází vlastník kvalifikovaného certifikátu !"
                    Return False
                End If
                If Not Je_Text(.SuklSn) Then
                    Chyba = "Schází seriové číslo certifikátu SÚKL !"
                    Return False
                End If
                If Not Je_Text(.SuklSubj) Then
                    Chyba = "Schází vlastník certifikátu SÚKL !"
                    Return False
                End If
                If Not Je_Text(.CestaCise) Then
                    Chyba = "Schází zadání cesty k číselníkům !"
                    Return False
                End If
                If Not Je_Text(.CestaData) Then
                    Chyba = "Schází zadání cesty k databázi pacienta !"
                    Return False
                End If
                If Not Je_Text(.NazevMdb) Then
                    Chyba = "Schází zadání názvu databáze !"
                    Return False
                End If
                ' TypRcp is compared as text, so only the exact strings "0" to "3" pass, and " 1"
                ' or "01" are rejected. The same value later picks which medicine sub-record is
                ' checked for each item.
                If .TypRcp <> "0" And .TypRcp <> "1" And .TypRcp <> "2" And .TypRcp <> "3" Then
                    Chyba = "Chybný typ receptu (0-HVLP Reg, 1-IPLP, 2-INN, 1-HVLP Nereg,) !"
                    Return False
                End If
                ' PocLeku sets how many entries of Doklad.Plp the item loop reads. Requiring a
                ' value above zero means the loop always checks at least one item.
                If MyCInt(.PocLeku) <= 0 Then
                    Chyba = "Počet léků musí být > 0 !"
                    Return False
                End If
                With .Doklad
                    ' Both dates go through Platne_Datum separately. Nothing here compares the
                    ' expiry date with the issue date.
                    If Not Platne_Datum(.DatumVystaveni, False) Then
                        Chyba = "Schází nebo neplatné datum vystavení receptu !"
                        Return False
                    End If
                    If Not Platne_Datum(.PlatnostDo, False) Then
                        Chyba = "Schází nebo neplatné datum platnosti receptu !"
                        Return False
                    End If
                    ' Only the exact string "1" keeps these three flags set, so empty, "ano" or
                    ' "2" all become "0". This differs from the output flags at the end, where any
                    ' non-empty value other than "0" becomes "1".
                    If .Akutni <> "1" Then .Akutni = "0"
                    If .Rodina <> "1" Then .Rodina = "0"
                    If .Preshranicni <> "1" Then .Preshranicni = "0"
                    ' Opakovani ends up either "0" or a count above 1. Non-numeric text becomes
                    ' "0", and 1, 0 and negatives collapse to "0". A value such as "3" is kept and
                    ' rewritten through MyCInt and MyStr, so one issue and no repetition are
                    ' stored the same way.
                    If Not IsNumeric(.Opakovani) Then .Opakovani = "0"
                    If Not Je_Text(.Opakovani) Then
                        .Opakovani = "0"
                    Else
                        If MyCInt(.Opakovani) = 1 Then
                            .Opakovani = "0"
                        ElseIf MyCInt(.Opakovani) > 1 Then
                            .Opakovani = MyStr(MyCInt(.Opakovani))
                        Else
                            .Opakovani = "0"
                        End If
                    End If
                    With .Pacient
                        ' Surname, given names, birth date, street, house number and town are all
                        ' required for the patient. Only the birth date gets a validity check
                        ' beyond presence.
                        If Not Je_Text(.Prijmeni) Then
                            Chyba = "Schází příjmení pacienta !"
                            Return False
                        End If
                        If Not Je_Text(.Jmena) Then
                            Chyba = "Schází jméno pacienta !"
                            Return False
                        End If
                        If Not Platne_Datum(.DatumNarozeni, False) Then
                            Chyba = "Schází nebo neplatné datum narození pacienta !"
                            Return False
                        End If
                        If Not Je_Text(.NazevUlice) Then
                            Chyba = "Schází název ulice pacienta !"
                            Return False
                        End If
                        If Not Je_Text(.CisloPopisne) Then
                            Chyba = "Schází číslo popisné u adresy pacienta !"
                            Return False
                        End If
                        ' The house number is required first and then silently cut to five
                        ' characters rather than rejected, e.g. "123456" becomes "12345".
                        If .CisloPopisne.Length > 5 Then .CisloPopisne = Left(.CisloPopisne, 5)
                        If Not Je_Text(.NazevObce) Then
                            Chyba = "Schází název obce pacienta !"
                            Return False
                        End If
                        ' The PSČ needs exactly five characters that IsNumeric accepts, so "11000"
                        ' passes while "110 00" fails on length.
                        If Not (Je_Text(.Psc) And Len(.Psc) = 5 And IsNumeric(.Psc)) Then
                            Chyba = "Schází PSČ, chybná dálka nebo chybný znak PSČ pacienta (5 číslic bez mezery) !"
                            Return False
                        End If
                        ' Together with the next two blocks, this makes the identity document type
                        ' and number a pair. A type needs a number of at most nine characters, and
                        ' a number needs a type of exactly "ID" or "P". Having neither is also
                        ' accepted.
                        If Je_Text(.DruhDokladu) Then
                            If .CisloDokladu.Length > 9 Then
                                Chyba = "Chybný počet znaků v čísle dokladu (max.9) !"
                                Return False
                            End If
                            If .DruhDokladu <> "ID" And .DruhDokladu <> "P" Then
                                Chyba = "Chybně zadaný druh dokladu (ID-občanský průkaz, P-cestovní pas) !"
                                Return False
                            End If
                        End If
                        If (Je_Text(.DruhDokladu)) Then
                            If Not Je_Text(.CisloDokladu) Then
                                Chyba = "Schází číslo dokladu !"
                                Return False
                            End If
                        End If
                        If (Je_Text(.CisloDokladu)) Then
                            If .DruhDokladu <> "ID" And .DruhDokladu <> "P" Then
                                Chyba = "Zádáváte-li císlo dokladu, musíte zadat správný druh dokladu (ID-občanský průkaz, P-cestovní pas) !"
                                Return False
                            End If
                        End If
                        ' Rob is always overwritten here from that pair, whatever the caller put
                        ' in it. ID with "123456789" gives "1", and no document gives "2", so the
                        ' check that follows only ever sees these two values.
                        If Je_Text(.DruhDokladu) And Je_Text(.CisloDokladu) Then
                            .Rob = "1"
                        Else
                            .Rob = "2"
                        End If
                        If Je_Text(.Rob) Then
                            If .Rob <> "1" And .Rob <> "2" And .Rob <> "3" Then
                                Chyba = "Chybný typ ROB (1-ECD, 2-JPDN, 1-JPDNA) !"
                                Return False
                            End If
                        End If
                        ' Slashes are removed before the length test, so "850101/1234" becomes
                        ' "8501011234" and passes with ten characters. The stored value keeps the
                        ' slash-free form.
                        .Cp = .Cp.Replace("/", "")
                        If Not (Je_Text(.Cp) And (Len(.Cp) = 9 Or Len(.Cp) = 10)) Then
                            Chyba = "Schází, chybná délka nebo chybný znak čísla pojištěnce (9-10 číslic bez lomítka) !"
                            Return False
                        End If
                        ' The insurer code is optional at this point but must be three digits when
                        ' given. It becomes required later when any item has a Uhrada above zero.
                        If Je_Text(.Zp) Then
                            If Not (Je_Text(.Zp) And Len(.Zp) = 3 And IsNumeric(.Zp)) Then
                                Chyba = "Schází, chybná délka nebo chybný znak pojistovny pacienta (3 číslice) !"
                                Return False
                            End If
                        End If
                        If Je_Text(.Email) Then
                            If Len(.Email) < 3 Then
                                Chyba = "Nesprávné zadání emailu pacienta !"
                                Return False
                            End If
                        End If
                        ' Notifikace is matched case-insensitively against SMS, SMS1, SMS2 and "0"
                        ' to "3", but the stored text keeps the caller's letter case.
                        If Je_Text(.Notifikace) Then
                            If Not (UCase(.Notifikace) = "SMS" Or UCase(.Notifikace) = "SMS1" Or UCase(.Notifikace) = "SMS2" Or
                                     UCase(.Notifikace) = "0" Or UCase(.Notifikace) = "1" Or UCase(.Notifikace) = "2" Or
                                   UCase(.Notifikace) = "3") Then
                                Chyba = "Chybně zadaná notifikace (SMS x SMS1 x SMS2 x (0,1,2,3)) !"
                                Return False
                            End If
                        End If
                        ' For the patient, the phone is cut to 20 characters before spaces are
                        ' removed, so spaces count toward that limit; for both doctors the order
                        ' is reversed. Example: "+420 777 123 456" stays whole and becomes
                        ' "+420777123456".
                        If Je_Text(.Telefon) Then
                            .Telefon = Mid(.Telefon, 1, 20)
                            .Telefon = Replace(MyStr(.Telefon), " ", "")
                            If Not Platny_Telefon(.Telefon, False) Then
                                Chyba = "Chybně zadané číslo telefonu pacienta (povolené znaky jsou: číslice, mezery, +420 na začátku)."
                                Return False
                            End If
                        End If
                        ' This runs after the phone block, so an SMS variant of Notifikace needs a
                        ' phone that was both present and accepted by Platny_Telefon.
                        If UCase(.Notifikace) = "SMS" Or UCase(.Notifikace) = "SMS1" Or UCase(.Notifikace) = "SMS2" Then
                            If Not Je_Text(.Telefon) Then
                                Chyba = "Požadujete-li zaslání eReceptu esemeskou, je nutno zadat mobil pacienta !"
                                Return False
                            End If
                        End If
                        ' The prison field is optional and is only truncated to 200 characters.
                        .Veznice = Mid(.Veznice, 1, 200)
                        ' A weight must be numeric if given, but values below 0.5 are cleared to
                        ' empty instead of rejected: "0.3" becomes "", while "0.5" is kept.
                        If (Je_Text(.Hmotnost)) Then
                            If Not IsNumeric(.Hmotnost) Then
                                Chyba = "Nesprávné zadání hmotnosti pacienta !"
                                Return False
                            End If
                            If MyCSng(.Hmotnost) < 0.5 Then .Hmotnost = ""
                        End If
                        ' Sex is required. Lowercase "m" or "f" pass because of UCase, but the
                        ' stored value is not upper-cased.
                        If UCase(.Pohlavi) <> "M" And UCase(.Pohlavi) <> "F" Then
                            Chyba = "Chybný typ pohlavi pacienta (M,F) !"
                            Return False
                        End If

                    End With
                    With .Predepisujici
                        ' Only the length of the doctor ID is checked, so any 36-character string
                        ' passes with no test of its content.
                        If Not (Je_Text(.IdLekar) And Len(.IdLekar) = 36) Then
                            Chyba = "Schází nebo chybná délka ID lékaře !"
                            Return False
                        End If
                        ' The department name is optional and is cut to 200 characters.
                        If Len(.Oddeleni) > 200 Then .Oddeleni = Mid(.Oddeleni, 1, 200)
                        ' IČZ may be empty, but IČP (8 digits) and the workplace code (11 digits)
                        ' are required for the prescriber.
                        If Je_Text(.Icz) Then
                            If Not (Len(.Icz) = 8 And IsNumeric(.Icz)) Then
                                Chyba = "Chybná délka nebo chybný znak IČZ předepisujícího lékaře (8 číslic) !"
                                Return False
                            End If
                        End If
                        If Not (Je_Text(.Icp) And Len(.Icp) = 8 And IsNumeric(.Icp)) Then
                            Chyba = "Schází, chybná délka nebo chybný znak IČP předepisujícího lékaře (8 číslic) !"
                            Return False
                        End If
                        If Not (Je_Text(.Pzs) And Len(.Pzs) = 11 And IsNumeric(.Pzs)) Then
                            Chyba = "Schází, chybná délka nebo chybný znak kódu pracoviště předepisujícího lékaře (11 číslic) !"
                            Return False
                        End If
                        ' Unlike the patient's phone, the prescriber's phone is mandatory. Spaces
                        ' are stripped first and only then is the value cut to 20 characters.
                        .Telefon = Replace(MyStr(.Telefon), " ", "")
                        If Je_Text(.Telefon) Then
                            .Telefon = Mid(.Telefon, 1, 20)
                            If Not Platny_Telefon(.Telefon, False) Then
                                Chyba = "Chybně zadané číslo telefonu předepisujícího lékaře (povolené znaky jsou: číslice, mezery, +420 na začátku)."
                                Return False
                            End If
                        Else
                            Chyba = "Schází telefon předepisujícího lékaře !"
                            Return False
                        End If
                        If Je_Text(.Email) Then
                            If Len(.Email) < 3 Then
                                Chyba = "Nesprávné zadání emailu předepisujícího lékaře !"
                                Return False
                            End If
                        End If
                        ' For the prescriber, a given specialty needs at least three characters
                        ' and may be omitted. The recommending doctor below must give exactly
                        ' three.
                        If Je_Text(.Odbornost) Then
                            If Len(.Odbornost) < 3 Then
                                Chyba = "Schází nebo chybná délka odbornosti předepisujícího lékaře (3 znaky) !"
                                Return False
                            End If
                        End If
                        ' Reads ModryPruh as entered, because it is normalised to "0"/"1" only
                        ' further below. Any non-empty value other than "0", which later becomes
                        ' "1", makes Kraj required here.
                        If Je_Text(_lokeRecept.Doklad.ModryPruh) And _lokeRecept.Doklad.ModryPruh <> "0" Then
                            If Not Je_Text(.Kraj) Then
                                Chyba = "Předepisujete-li recept s modrým pruhem, je nutno zadat kraj předepisujícího lékaře !"
                                Return False
                            End If
                        End If
                        ' The ambulance password and the doctor's name are required. The name is
                        ' also rejected if it is the literal word PODPIS in any letter case, e.g.
                        ' "Podpis".
                        If Not Je_Text(.Heslo) Then
                            Chyba = "Není zadáno heslo ambulance, eRecept nelze odeslat !"
                            Return False
                        End If
                        If Not Je_Text(.Podpis) Then
                            Chyba = "Není zadáno jméno lékaře, eRecept nelze odeslat !"
                            Return False
                        End If
                        If UCase(.Podpis) = "PODPIS" Then
                            Chyba = "Chybně zadané jméno lékaře(podpis), eRecept nelze odeslat !"
                            Return False
                        End If
                    End With
                    ' The recommending doctor block depends only on the surname. With a surname,
                    ' the given name, practice name, IČP, phone and a three-character specialty
                    ' become required, and surname (35), names (24) and practice (200) are
                    ' truncated. Without one, the else branch blanks the other fields so no
                    ' partial data remains.
                    With .Doporucujici
                        If Je_Text(.Prijmeni) Then
                            .Prijmeni = Mid(.Prijmeni, 1, 35)
                            If Not Je_Text(.Jmena) Then
                                Chyba = "Schází jméno doporučujícího lékaře !"
                                Return False
                            End If
                            .Jmena = Mid(.Jmena, 1, 24)
                            If Not Je_Text(.Nazev) Then
                                Chyba = "Schází název ordinace doporučujícího lékaře !"
                                Return False
                            End If
                            .Nazev = Mid(.Nazev, 1, 200)
                            If Je_Text(.Icz) Then
                                If Not (Len(.Icz) = 8 And IsNumeric(.Icz)) Then
                                    Chyba = "Chybný počet číslic nebo chybný znak IČZ doporučujícího lékaře (8 číslic bez mezery) !"
                                    Return False
                                End If
                            End If
                            If Not (Je_Text(.Icp) And Len(.Icp) = 8 And IsNumeric(.Icp)) Then
                                Chyba = "Schází, chybný počet číslic nebo chybný znak IČP doporučujícího lékaře (8 číslic bez mezery) !"
                                Return False
                            End If
                            .Telefon = Replace(MyStr(.Telefon), " ", "")
                            If Je_Text(.Telefon) Then
                                .Telefon = Mid(.Telefon, 1, 20)
                                If Not Platny_Telefon(.Telefon, False) Then
                                    Chyba = "Chybně zadané číslo telefonu doporučujícího lékaře (povolené znaky jsou: číslice, mezery, +420 na začátku)."
                                    Return False
                                End If
                            Else
                                Chyba = "Schází telefon doporučujícího lékaře !"
                                Return False
                            End If
                            If Not (Je_Text(.Odbornost) And Len(.Odbornost) = 3) Then
                                Chyba = "Schází nebo chybná délka odbornosti předepisujícího lékaře (3 znaky) !"
                                Return False
                            End If
                        Else
                            .Jmena = ""
                            .Nazev = ""
                            .Icz = ""
                            .Icp = ""
                            .Ic = ""
                            .Dic = ""
                            .Telefon = ""
                            .Odbornost = ""

                        End If
                    End With
                    ' Items are indexed from zero while messages number them from one. With
                    ' PocLeku "3", Plp(0) to Plp(2) are checked and reported as items 1 to 3. If
                    ' Plp holds fewer entries, indexing past its end throws and the Catch turns
                    ' that into the recorded error.
                    For I As Integer = 0 To MyCInt(_lokeRecept.PocLeku) - 1
                        With .Plp(I)
                            If Not (Je_Text(.Mnozstvi) And IsNumeric(.Mnozstvi)) Then
                                Chyba = "Schází nebo chybný znak množství  " & MyStr(I + 1) & ". HVLP (integer) !"
                                Return False
                            End If
                            If Not (Je_Text(.Navod)) Then
                                Chyba = "Schází dávkovaní  " & MyStr(I + 1) & ". HVLP !"
                                Return False
                            End If
                            ' Dosage instructions are cut to 80 characters and both diagnosis
                            ' codes to 5, without rejection.
                            .Navod = Mid(.Navod, 1, 80)
                            .Diagnoza = Mid(.Diagnoza, 1, 5)
                            .PridruzenaDiagnoza = Mid(.PridruzenaDiagnoza, 1, 5)
                            ' Uhrada must be one of the strings "0" to "5". Any value above zero
                            ' requires the patient's insurer code, linking this item check back to
                            ' the patient record.
                            If .Uhrada <> "0" And .Uhrada <> "1" And .Uhrada <> "2" And .Uhrada <> "3" And .Uhrada <> "4" And .Uhrada <> "5" Then
                                Chyba = "Chybný typ úhrady  " & MyStr(I + 1) & ". HVLP (0,1,2,3,4,5) !"
                                Return False
                            End If
                            If MyCInt(.Uhrada) > 0 Then
                                If Not Je_Text(_lokeRecept.Doklad.Pacient.Zp) Then
                                    Chyba = "Pokud nejsou všechny položky hrazeny výhradně pacientem, pak musí být na předpisu uvedena zdravotní pojišťovna!"
                                    Return False
                                End If
                            End If
                            ' Empty or "0" means "0", and any other text, e.g. "ano", becomes "1".
                            If Not Je_Text(.Nezamenovat) Or .Nezamenovat = "0" Then
                                .Nezamenovat = "0"
                            Else
                                .Nezamenovat = "1"
                            End If
                            ' The value must be numeric and at most 7 characters. For example,
                            ' "123456789" is rejected.
                            If Je_Text(.ZadankaZp) Then
                                If Not IsNumeric(.ZadankaZp) Or Len(.ZadankaZp) > 7 Then
                                    Chyba = "Chybné číslo žádanky " & MyStr(I + 1) & ".léku (max 7 číslic bez mezery) !"
                                    Return False
                                End If
                                .ZadankaZp = Mid(.ZadankaZp, 1, 7)
                            End If
                            ' Only the sub-record matching TypRcp is checked and truncated. The
                            ' item's other three sub-records are left as they are.
                            If MyCInt(_lokeRecept.TypRcp) = 0 Then
                                ' For a registered product the name is required and cut to 146
                                ' characters. The code is optional but must be seven digits when
                                ' given, and ATC, form, strength, route and pack texts are only
                                ' truncated.
                                With .HvlpReg
                                    If Not (Je_Text(.Nazev)) Then
                                        Chyba = "Schází název  " & MyStr(I + 1) & ". HVLP Reg !"
                                        Return False
                                    End If
                                    .Nazev = Mid(.Nazev, 1, 146)
                                    If Je_Text(.Kod) Then
                                        If Not (Len(.Kod) = 7 And IsNumeric(.Kod)) Then
                                            Chyba = "Schází, chybný počet číslic nebo chybný znak  " & MyStr(I + 1) & ".kódu HVLP Reg (7 číslic bez mezery) !"
                                            Return False
                                        End If
                                    End If
                                    .Atc = Mid(.Atc, 1, 7)
                                    .Forma = Mid(.Forma, 1, 27)
                                    .Sila = Mid(.Sila, 1, 24)
                                    .CestaPodani = Mid(.CestaPodani, 1, 15)
                                    .Baleni = Mid(.Baleni, 1, 22)
                                End With
                            ElseIf MyCInt(_lokeRecept.TypRcp) = 1 Then
                                ' For a compounded product, both the preparation method and the
                                ' name are required.
                                With .Iplp
                                    If Not Je_Text(.PostupPripravy) Then
                                        Chyba = "Schází postup přípravy  " & MyStr(I + 1) & ". IPLP !"
                                        Return False
                                    End If
                                    If Not (Je_Text(.Nazev)) Then
                                        Chyba = "Schází název  " & MyStr(I + 1) & ". IPLP !"
                                        Return False
                                    End If
                                    .Nazev = Mid(.Nazev, 1, 146)
                                    .CestaPodani = Mid(.CestaPodani, 1, 15)
                                    ' The component count comes from the recipe-level
                                    ' PocSlozekIplp, so every IPLP item is checked over the same
                                    ' number of entries: with "2", Slozka(0) and Slozka(1) are
                                    ' read. A count of zero or less skips the loop, so no
                                    ' component is then required.
                                    For J As Integer = 1 To MyCInt(_lokeRecept.PocSlozekIplp)
                                        With .Slozka(J - 1)
                                            If Not (Je_Text(.Mnozstvi) And IsNumeric(.Mnozstvi)) Then
                                                Chyba = "Schází nebo chybně zadané množstvi IPLP (double) !"
                                                Return False
                                            End If
                                            ' Units accept "g" or "ks" in any case. The raw
                                            ' material and registered product codes are optional
                                            ' but must be seven digits when present.
                                            If UCase(.Jednotka) <> "G" And UCase(.Jednotka) <> "KS" Then
                                                Chyba = "Chybný typ jednotek  IPLP ('G','KS') !"
                                                Return False
                                            End If
                                            If Not (Je_Text(.Nazev)) Then
                                                Chyba = "Schází textový název složky  IPLP !"
                                                Return False
                                            End If
                                            .Nazev = Mid(.Nazev, 1, 200)
                                            If Je_Text(.Surovina) Then
                                                If Not (Len(.Surovina) = 7 And IsNumeric(.Surovina)) Then
                                                    Chyba = "Schází, chybný počet číslic nebo chybný znak suroviny IPLP (7 číslic bez mezery) !"
                                                    Return False
                                                End If
                                            End If
                                            If Je_Text(.HvlpReg) Then
                                                If Not (Len(.HvlpReg) = 7 And IsNumeric(.HvlpReg)) Then
                                                    Chyba = "Schází, chybný počet číslic nebo chybný znak kódu HVLP použitého pro IPLP (7 číslic bez mezery) !"
                                                    Return False
                                                End If
                                            End If
                                        End With
                                    Next

                                End With
                            ElseIf MyCInt(_lokeRecept.TypRcp) = 2 Then
                                ' For the INN type, name, form, strength and pack are all
                                ' required, whereas the registered type requires only the name.
                                ' Each is then truncated to the same limits used there.
                                With .Inn
                                    If Not Je_Text(.Nazev) Then
                                        Chyba = "Schází název  " & MyStr(I + 1) & ". INN !"
                                        Return False
                                    End If
                                    .Nazev = Mid(.Nazev, 1, 200)
                                    If Not Je_Text(.Forma) Then
                                        Chyba = "Schází forma  " & MyStr(I + 1) & ". INN !"
                                        Return False
                                    End If
                                    .Forma = Mid(.Forma, 1, 27)
                                    If Not Je_Text(.Sila) Then
                                        Chyba = "Schází síla  " & MyStr(I + 1) & ". INN !"
                                        Return False
                                    End If
                                    .Sila = Mid(.Sila, 1, 24)
                                    .CestaPodani = Mid(.CestaPodani, 1, 15)
                                    If Not Je_Text(.Baleni) Then
                                        Chyba = "Schází balení  " & MyStr(I + 1) & ". INN !"
                                        Return False
                                    End If
                                    .Baleni = Mid(.Baleni, 1, 22)
                                End With
                            ElseIf MyCInt(_lokeRecept.TypRcp) = 3 Then

                                ' The unregistered product follows the same rules and limits as
                                ' the registered branch, applied to HvlpNereg.
                                With .HvlpNereg
                                    If Not (Je_Text(.Nazev)) Then
                                        Chyba = "Schází název  " & MyStr(I + 1) & ". HVLP Nereg !"
                                        Return False
                                    End If
                                    .Nazev = Mid(.Nazev, 1, 146)
                                    If Je_Text(.Kod) Then
                                        If Not (Len(.Kod) = 7 And IsNumeric(.Kod)) Then
                                            Chyba = "Schází, chybný počet číslic nebo chybný znak  " & MyStr(I + 1) & ".kódu HVLP Nereg (7 číslic bez mezery) !"
                                            Return False
                                        End If
                                    End If
                                    .Atc = Mid(.Atc, 1, 7)
                                    .Forma = Mid(.Forma, 1, 27)
                                    .Sila = Mid(.Sila, 1, 24)
                                    .CestaPodani = Mid(.CestaPodani, 1, 15)
                                    .Baleni = Mid(.Baleni, 1, 22)
                                End With
                            End If


                            ' Checked for every item whatever its type, after the type-specific
                            ' part. MyCLng must yield a value above zero.
                            If MyCLng(.IdLpZdroj) <= 0 Then
                                Chyba = "Generovaný identifikátor položky ID_LP_ZDROJ  " & MyStr(I + 1) & ". léku musí být větší než nula !"
                                Return False
                            End If
                        End With
                    Next
                    ' The note is only truncated to 1000 characters.
                    .Pozn = Mid(.Pozn, 1, 1000)
                    If Je_Text(.UpozornitLekare) Then
                        If .UpozornitLekare <> "0" And .UpozornitLekare <> "1" Then
                            Chyba = "Chybně zadané upozornění lékaře (0,1) !"
                            Return False
                        End If
                    End If
                    ' An empty state defaults to "2", and a given state must be one of "0" to "7".
                    If Je_Text(.Stav) Then
                        If .Stav <> "0" And .Stav <> "1" And .Stav <> "2" And .Stav <> "3" And .Stav <> "4" And .Stav <> "5" And .Stav <> "6" And .Stav <> "7" Then
                            Chyba = "Chybně zadaný stav receptu  (0-7, doporučeno 2-PŘEDEPSANÝ) !"
                            Return False
                        End If
                    Else
                        .Stav = "2"
                    End If
                    ' An empty insurance kind is first set to "0", so the range check below
                    ' rejects only non-empty values outside "0" to "3".
                    If Not Je_Text(.DruhPojisteni) Then .DruhPojisteni = "0"
                    If .DruhPojisteni <> "0" And .DruhPojisteni <> "1" And .DruhPojisteni <> "2" And .DruhPojisteni <> "3" Then
                        Chyba = "Je-li zadán druh pojištění, musí být (0-3) nebo prázdný řetězec !"
                        Return False
                    End If
                    ' This uses the same test as the Kraj check in the prescriber block, so a
                    ' value that made Kraj required always ends up as "1" here.
                    If Not Je_Text(.ModryPruh) Or .ModryPruh = "0" Then
                        .ModryPruh = "0"
                    Else
                        .ModryPruh = "1"
                    End If
                End With
                ' The message block is checked by exact length only: Verze must be 7 characters
                ' and SwKlienta 12, with no check of their content.
                With .Zprava
                    If Not (Je_Text(.Verze) And Len(.Verze) = 7) Then
                        Chyba = "Chybně zadané číslo verze datového rozhraní SÚKL (musí být 7 znaků) !"
                        Return False
                    End If
                    If Not (Je_Text(.SwKlienta) And Len(.SwKlienta) = 12) Then
                        Chyba = "Chybně zadaný název odesílající programu (musí být 12 znaků) !"
                        Return False
                    End If
                End With
                ' The five output flags share one rule: empty or "0" becomes "0" and anything else
                ' becomes "1", e.g. "ano" gives "1" and "" gives "0".
                If Not Je_Text(.AnoPozn) Or .AnoPozn = "0" Then
                    .AnoPozn = "0"
                Else
                    .AnoPozn = "1"
                End If
                If Not Je_Text(.AnoSloz) Or .AnoSloz = "0" Then
                    .AnoSloz = "0"
                Else
                    .AnoSloz = "1"
                End If
                If Not Je_Text(.AnoPdf) Or .AnoPdf = "0" Then
                    .AnoPdf = "0"
                Else
                    .AnoPdf = "1"
                End If
                If Not Je_Text(.AnoQrCode) Or .AnoQrCode = "0" Then
                    .AnoQrCode = "0"
                Else
                    .AnoQrCode = "1"
                End If
                If Not Je_Text(.AnoPass) Or .AnoPass = "0" Then
                    .AnoPass = "0"
                Else
                    .AnoPass = "1"
                End If
            End With
            ' Reached only after every check has passed. Chyba is still empty here, so the Finally
            ' block records nothing.
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Chyba = ex.Message
            Return False
        Finally
            ' This runs on every exit path, including the returns nested inside the With blocks,
            ' which is why each rejection only needs to set Chyba and return.
            If Je_Text(Chyba) Then Zapis_Chyby_do_Answer_TMP(Chyba, "Kontrola_Naplneni_eReceptu")
        End Try
    End Function

End Class
End Namespace
