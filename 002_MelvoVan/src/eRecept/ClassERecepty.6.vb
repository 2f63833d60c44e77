' Builds fixed sample e-prescriptions for numbered test scenarios and sends one through the same
' steps a real prescription takes. Send_Zalozit_Predpis first sets up the item arrays of the
' shared record _lokeRecept and deletes the previous Answer.tmp and code images. It then calls
' Generace_eReceptu, which fills the record through Vzorove_Naplneni_eReceptu, runs
' Doplneni_PU_do_eReceptu and Kontrola_Naplneni_eReceptu, and writes eRecept.tmp. The file is read
' back by Nacteni_eReceptu and passed to Zalozit_Predpis. Every step works on the one shared
' _lokeRecept, so the order is fixed: Initialize before filling, and filling before checking,
' writing and sending.
Imports System.Web.UI
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports NLog
Imports PdfFileWriter
Imports RestSharp
Imports RestSharp.Serializers.NewtonsoftJson
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.GlobalParams
Imports MelvoVan.NapojeniOnLine.eReceptModule

Namespace eRecept
Partial Public Class ClassERecepty

    ''' <summary>
    ''' Fills the shared _lokeRecept with one sample prescription chosen by inTestScenar. Only 1, 2,
    ''' 22, 3, 33, 4, 5 and 6 have a Case. Any other number matches nothing, so the record keeps
    ''' only the reset values plus the common settings, and the function still returns True. It
    ''' returns False only when an exception is thrown.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_eReceptu(inTestScenar As Integer) As Boolean
        'Naplní vzorový eRecept

        Try


            ' The reset comes first so that values left by an earlier scenario or prescription do
            ' not carry into this one. Scenarios that skip a block depend on it; case 5, for
            ' example, sets nothing under Doporucujici.
            Vynulovani_eReceptu()

            With _lokeRecept

                ' These common settings are applied to every scenario before the Select Case, so
                ' each Case fills only Doklad and the item counts.
                .CestaCise = GCestaCise
                .CestaData = GCestaData
                .NazevMdb = "KartotekaI.mdb"
                .PassWord = ""

                .SpecifikaceZz = "MUDr. Specifikace zdr. zařízení"

                ' The switches are stored as the text "1" or "0", not as Boolean, like every other
                ' field of the record.
                .AnoPozn = "1"
                .AnoSloz = "1"

                .AnoPdf = "1"
                .AnoQrCode = "1"

                ' AnoPass is "0" while PassWord above is left empty.
                .AnoPass = "0"

                ' CStr stores the offsets as the text "60" and "12", because the record keeps all
                ' values as strings.
                .OdLeva = CStr(60)
                .OdShora = CStr(12)

                ' The Case values are scenario IDs, not a sequence. 22 and 33 are variants of 2
                ' and 3, and any value without a Case falls through with no Doklad data.
                Select Case inTestScenar

                    ' Scenario 1: a single registered item in Plp(0) given through HvlpReg, with a
                    ' validity of 30 days. It is the only scenario that sets ModryPruh and
                    ' Notifikace to "1".
                    Case 1
                        '----------------------------------------------------Položka neukládá plno vyplněná data do OPP
                        '----------------------------------------------------Položka neukládá plno vyplněná data do OPP
                        .TypRcp = "0"
                        ' In every scenario PocLeku and PocSlozekIplp match the number of filled
                        ' Plp entries and Slozka entries. Here only Plp(0) is filled and there is
                        ' no Slozka.
                        .PocLeku = "1"
                        .PocSlozekIplp = "0"

                        With .Doklad
                            ' The dates are built from Now at the moment of filling as dd.MM.yyyy
                            ' text. Nacteni_eReceptu converts them later, so they must stay in
                            ' this form.
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            ' Adding 30 days crosses month ends by the calendar. Filled on the 5th
                            ' of a 31-day month, the prescription is valid until the 4th of the
                            ' next month.
                            .PlatnostDo = Format(DateAdd(DateInterval.Day, 30, Now), "dd.MM.yyyy")
                            ' The flags use "0", "1" or an empty string in different scenarios, so
                            ' both "0" and "" reach the check and write steps.
                            .Akutni = "0"
                            .Rodina = ""
                            .Preshranicni = ""
                            .Opakovani = "0"

                            With .Pacient
                                .Prijmeni = "Testovací"
                                .Jmena = "Jan"
                                .DatumNarozeni = "15.03.1965"

                                .NazevUlice = "Hlavní"
                                .CisloPopisne = "100"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Horní Město"
                                .NazevCastiObce = ""
                                .NazevOkresu = ""
                                .Psc = "10000"

                                .DruhDokladu = "ID"
                                .CisloDokladu = "123456789"
                                .Rob = "1"
                                .Cp = "650315/1234"
                                .Zp = "111"
                                .Telefon = "777000111"
                                .Email = "jan.testovaci@firma.example"
                                .Notifikace = "1"
                                .Veznice = ""
                                .Hmotnost = ""
                                .Pohlavi = "M"

                            End With

                            With .Doporucujici
                                .Prijmeni = ""
                                .Jmena = ""
                                .Nazev = ""
                                .Icz = ""
                                .Icp = ""
                                .Ic = ""
                                .Dic = ""
                                .Telefon = ""
                                .Odbornost = ""
                            End With

                            ' Plp(0) exists only after the Initialize calls in
                            ' Send_Zalozit_Predpis. Without that step, indexing here throws, the
                            ' Catch logs the error and the function returns False.
                            With .Plp(0)
                                .Mnozstvi = "1"
                                .Navod = "Libovolný text"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = "A011"
                                .Uhrada = "0"
                                .Nezamenovat = "1"

                                ' Here HvlpReg is filled as a nested With block. Later cases set
                                ' the same fields one by one as .HvlpReg.X, with the same effect.
                                With .HvlpReg
                                    .Kod = "0010823"
                                    .Atc = "N02AA03"
                                    .Nazev = "PALLADONE SR"
                                    .Forma = "CPS PRO"
                                    .Sila = "2MG"
                                    .CestaPodani = "POR"
                                    .Baleni = "10"
                                End With

                            End With

                            ' Pozn and Stav "2" are the same in every scenario. Only the other
                            ' Doklad fields change between cases.
                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = "0"
                            .Stav = "2"
                            .DruhPojisteni = ""
                            .ModryPruh = "1"

                        End With

                    ' Scenario 2: validity of six months, most optional patient fields empty, and
                    ' a registered item with an empty Kod but with ATC, name, form and strength.
                    Case 2
                        '----------------------------------------------------Položka neukládá plno vyplněná data do OPP
                        .TypRcp = "0"
                        .PocLeku = "1"
                        .PocSlozekIplp = "0"

                        With .Doklad
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            ' Adding a month keeps the day of the month where it exists. From day
                            ' 31, six months later in a 30-day month gives day 30.
                            .PlatnostDo = Format(DateAdd(DateInterval.Month, 6, Now), "dd.MM.yyyy")
                            .Akutni = ""
                            .Rodina = ""
                            .Preshranicni = ""
                            .Opakovani = ""


                            With .Pacient
                                .Prijmeni = "Zkušební"
                                .Jmena = "Petr"
                                .DatumNarozeni = "20.08.1975"

                                .NazevUlice = "Nádražní"
                                .CisloPopisne = "25"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Dolní Ves"
                                .NazevCastiObce = "Horní Ves"
                                .NazevOkresu = ""
                                .Psc = "20000"

                                .DruhDokladu = ""
                                .CisloDokladu = ""
                                .Rob = ""
                                .Cp = "750820/5678"
                                .Zp = "111"
                                .Telefon = "777000111"
                                .Email = ""
                                .Notifikace = ""
                                .Veznice = ""
                                .Hmotnost = ""
                                .Pohlavi = "M"
                            End With

                            With .Doporucujici
                                .Prijmeni = ""
                                .Jmena = ""
                                .Nazev = ""
                                .Icz = ""
                                .Icp = ""
                                .Ic = ""
                                .Dic = ""
                                .Telefon = ""
                                .Odbornost = ""
                            End With

                            With .Plp(0)

                                .Mnozstvi = "1"
                                .Navod = "Libovolný text"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = ""
                                .Uhrada = "0"

                                .HvlpReg.Kod = ""
                                .HvlpReg.Atc = "C10AA05"
                                .HvlpReg.Nazev = "TORVACARD NEO"
                                .HvlpReg.Forma = "TBL FLM"
                                .HvlpReg.Sila = "40MG"
                                .HvlpReg.CestaPodani = "POR"
                                .HvlpReg.Baleni = "90"

                            End With

                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = ""
                            .Stav = "2"
                            .DruhPojisteni = ""
                            .ModryPruh = ""
                        End With

                    ' Scenario 22: two items in one prescription, so PocLeku is "2" and both
                    ' Plp(0) and Plp(1) are filled.
                    Case 22
                        '----------------------------------------------------Naplnění dvou položek v jednom receptu
                        .TypRcp = "0"
                        .PocLeku = "2"
                        .PocSlozekIplp = "0"

                        With .Doklad
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            .PlatnostDo = Format(DateAdd(DateInterval.Day, 13, Now), "dd.MM.yyyy")
                            ' This second assignment replaces the 13-day value above, so the
                            ' prescription is valid until the next day.
                            .PlatnostDo = Format(DateAdd(DateInterval.Day, 1, Now), "dd.MM.yyyy")

                            .Akutni = "1"
                            .Rodina = "1"
                            .Preshranicni = ""
                            .Opakovani = "2"

                            With .Pacient
                                .Prijmeni = "Zkušební"
                                .Jmena = "Petr"
                                .DatumNarozeni = "20.08.1975"

                                .NazevUlice = "Nádražní"
                                .CisloPopisne = "25"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Dolní Ves"
                                .NazevCastiObce = "Horní Ves"
                                .NazevOkresu = ""
                                .Psc = "20000"

                                .DruhDokladu = ""
                                .CisloDokladu = ""
                                .Rob = ""
                                .Cp = "750820/5678"
                                .Zp = "111"
                                ' The phone is given in international form with spaces, while
                                ' cases 1 and 2 use plain digits and case 4 uses grouped digits.
                                .Telefon = "+420 777 000 111"
                                .Email = "jan.testovaci@firma.example"
                                .Notifikace = ""
                                .Veznice = ""
                                ' The weight is text with a decimal comma, "125,33". It is not a
                                ' number here.
                                .Hmotnost = "125,33"
                                .Pohlavi = "M"
                            End With

                            With .Doporucujici
                                .Prijmeni = ""
                                .Jmena = ""
                                .Nazev = ""
                                .Icz = ""
                                .Icp = ""
                                .Ic = ""
                                .Dic = ""
                                .Telefon = ""
                                .Odbornost = ""
                            End With

                            With .Plp(0)

                                .Mnozstvi = "1"
                                .Navod = "Libovolný text"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = ""
                                .Uhrada = "0"
                                ' Uhrada is assigned twice in a row. The value that stays for
                                ' Plp(0) is "2".
                                .Uhrada = "2"
                                .ZadankaZp = ""


                                .HvlpReg.Kod = "0203808"
                                .HvlpReg.Atc = "A07EC02"
                                .HvlpReg.Nazev = "ASACOL"
                                .HvlpReg.Forma = "TBL ENT"
                                .HvlpReg.Sila = "800MG"
                                .HvlpReg.CestaPodani = "POR"
                                .HvlpReg.Baleni = "90"

                                .Nezamenovat = ""

                            End With

                            ' Plp(1) requires Initialize to have created at least two Plp entries.
                            ' If it has not, the index throws and the Catch returns False.
                            With .Plp(1)

                                .Mnozstvi = "1"
                                .Navod = "Libovolný text"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = ""
                                .Uhrada = "0"

                                .HvlpReg.Kod = ""
                                .HvlpReg.Atc = "C10AA05"
                                .HvlpReg.Nazev = "TORVACARD NEO"
                                .HvlpReg.Forma = "TBL FLM"
                                .HvlpReg.Sila = "40MG"
                                .HvlpReg.CestaPodani = "POR"
                                .HvlpReg.Baleni = "90"

                                .Nezamenovat = "1"

                            End With

                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = "0"
                            .Stav = "2"
                            ' DruhPojisteni is set only in this scenario. Every other case leaves
                            ' it empty.
                            .DruhPojisteni = "2"
                            .ModryPruh = ""
                        End With
                    ' Scenario 3: TypRcp "1" with a prepared item under Iplp made of two Slozka
                    ' entries, and a filled Doporucujici block. PlatnostDo equals the issue date,
                    ' so the prescription is valid only for the current day.
                    Case 3
                        '----------------------------------------------------Položka neukládá plno vyplněná data do OPP
                        .TypRcp = "1"
                        .PocLeku = "1"
                        .PocSlozekIplp = "2"

                        With .Doklad
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            .PlatnostDo = Format(Now, "dd.MM.yyyy")
                            .Akutni = "1"
                            .Rodina = ""
                            .Preshranicni = ""
                            .Opakovani = "9"

                            With .Pacient
                                .Prijmeni = "Zkušební"
                                .Jmena = "Petr"
                                .DatumNarozeni = "20.08.1975"

                                .NazevUlice = "Nádražní"
                                .CisloPopisne = "25"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Dolní Ves"
                                .NazevCastiObce = "Horní Ves"
                                .NazevOkresu = ""
                                .Psc = "20000"

                                .DruhDokladu = ""
                                .CisloDokladu = ""
                                .Rob = ""
                                .Cp = "750820/5678"
                                .Zp = "111"
                                .Telefon = ""
                                .Email = ""
                                .Notifikace = ""
                                .Veznice = ""
                                .Hmotnost = ""
                                .Pohlavi = "M"
                            End With

                            With .Doporucujici
                                .Prijmeni = "Novák"
                                .Jmena = "Zdeněk"
                                .Nazev = "Ortopedie"
                                .Icz = "57217000"
                                .Icp = "57217295"
                                .Ic = "12345678"
                                .Dic = "CZ12345678"
                                .Telefon = "476000222"
                                .Odbornost = "606"
                            End With

                            With .Plp(0)
                                .Mnozstvi = "2"
                                .Navod = "Mazat ráno a večer na postižená místa"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = ""
                                .Uhrada = "1"
                                .Nezamenovat = "0"

                                With .Iplp
                                    .PostupPripravy = "m.f.unguentum"
                                    .Nazev = "Bierhanzlova mast"
                                    .CestaPodani = "POR"

                                    ' Slozka(0) and Slozka(1) rely on the Iplp.Initialize loop in
                                    ' Send_Zalozit_Predpis. Here HvlpReg is a plain string: it is
                                    ' empty for the first component and holds a code for the
                                    ' second.
                                    With .Slozka(0)
                                        .Mnozstvi = "1"
                                        .Jednotka = "G"
                                        .Nazev = "PELYŇKOVÁ NAŤ"
                                        .Surovina = ""
                                        .HvlpReg = ""
                                    End With

                                    With .Slozka(1)
                                        .Mnozstvi = "2"
                                        .Jednotka = "Ks"
                                        .Nazev = "APO-ATORVASTATIN 20 MG POTAHOVANÉ TABLETY"
                                        .Surovina = ""
                                        .HvlpReg = "0147075"
                                    End With
                                End With

                            End With

                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = "1"
                            .Stav = "2"
                            .DruhPojisteni = ""
                            .ModryPruh = ""

                        End With

                    ' Scenario 33: TypRcp "1" again, but the Iplp item is described only by
                    ' PostupPripravy text and a name. It has no Slozka, so PocSlozekIplp is "0",
                    ' and CestaPodani is empty.
                    Case 33
                        '----------------------------------------------------Položka neukládá plno vyplněná data do OPP
                        .TypRcp = "1"
                        .PocLeku = "1"
                        .PocSlozekIplp = "0"

                        With .Doklad
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            .PlatnostDo = Format(DateAdd(DateInterval.Month, 6, Now), "dd.MM.yyyy")
                            .Akutni = "1"
                            .Rodina = ""
                            .Preshranicni = ""
                            .Opakovani = "9"

                            With .Pacient
                                .Prijmeni = "Zkušební"
                                .Jmena = "Petr"
                                .DatumNarozeni = "20.08.1975"

                                .NazevUlice = "Nádražní"
                                .CisloPopisne = "25"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Dolní Ves"
                                .NazevCastiObce = "Horní Ves"
                                .NazevOkresu = ""
                                .Psc = "20000"

                                .DruhDokladu = ""
                                .CisloDokladu = ""
                                .Rob = ""
                                .Cp = "750820/5678"
                                .Zp = "111"
                                .Telefon = ""
                                .Email = ""
                                .Notifikace = ""
                                .Veznice = ""
                                .Hmotnost = ""
                                .Pohlavi = "M"
                            End With

                            With .Doporucujici
                                .Prijmeni = "Novák"
                                .Jmena = "Zdeněk"
                                .Nazev = "Ortopedie"
                                .Icz = "57217000"
                                .Icp = "57217295"
                                .Ic = "12345678"
                                .Dic = "CZ12345678"
                                .Telefon = "476000222"
                                .Odbornost = "606"
                            End With

                            With .Plp(0)
                                .Mnozstvi = "1"
                                .Navod = "K obkladům. 2× denně na ložiska"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = ""
                                .Uhrada = "1"
                                .Nezamenovat = "1"

                                With .Iplp
                                    ' The preparation text keeps commas as decimal marks and a
                                    ' space inside the thousand. It is passed on as it is.
                                    .PostupPripravy = "Acidi borici 20,0 Glycerini 40,0 Aq. destil. ad 1 000,0 M. f. sol."
                                    .Nazev = "Sol. Jarisch"
                                    .CestaPodani = ""
                                End With
                            End With

                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = "1"
                            .Stav = "2"
                            .DruhPojisteni = ""
                            .ModryPruh = ""

                        End With

                    ' Scenario 4: TypRcp "2", with the item given through Inn by name, form,
                    ' strength and package only, and no code. Notifikace is "SMS1" instead of "1"
                    ' or "".
                    Case 4
                        '----------------------------------------------------Položka neukládá plno vyplněná data do OPP
                        .TypRcp = "2"
                        .PocLeku = "1"
                        .PocSlozekIplp = "0"

                        With .Doklad
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            .PlatnostDo = Format(DateAdd(DateInterval.Month, 6, Now), "dd.MM.yyyy")
                            .Akutni = ""
                            .Rodina = ""
                            .Preshranicni = ""
                            .Opakovani = ""

                            With .Pacient
                                .Prijmeni = "Zkušební"
                                .Jmena = "Petr"
                                .DatumNarozeni = "20.08.1975"

                                .NazevUlice = "Nádražní"
                                .CisloPopisne = "25"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Dolní Ves"
                                .NazevCastiObce = "Horní Ves"
                                .NazevOkresu = ""
                                .Psc = "20000"

                                .DruhDokladu = ""
                                .CisloDokladu = ""
                                .Rob = ""
                                .Cp = "750820/5678"
                                .Zp = "111"
                                .Telefon = "777 000 111"
                                .Email = ""
                                .Notifikace = "SMS1"
                                .Veznice = ""
                                .Hmotnost = ""
                                .Pohlavi = "M"
                            End With

                            With .Doporucujici
                                .Prijmeni = "Novák"
                                .Jmena = "Zdeněk"
                                .Nazev = "Ortopedie"
                                .Icz = "57217000"
                                .Icp = "57217295"
                                .Ic = "12345678"
                                .Dic = "CZ12345678"
                                .Telefon = "476000222"
                                .Odbornost = "606"
                            End With

                            With .Plp(0)
                                ' Mnozstvi is "3" here, the largest quantity among the scenarios.
                                .Mnozstvi = "3"
                                .Navod = "1 tbl ráno po jídle"
                                .Diagnoza = "A009"
                                .PridruzenaDiagnoza = ""
                                .Uhrada = "1"

                                With .Inn
                                    .Nazev = "NIMESULID"
                                    .Forma = "GRA SUS"
                                    .Sila = "100MG"
                                    .CestaPodani = "POR"
                                    .Baleni = "30"
                                End With
                            End With

                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = ""
                            .Stav = "2"
                            .DruhPojisteni = ""
                            .ModryPruh = ""
                        End With

                    ' Scenario 5: TypRcp "3", with the item in HvlpNereg instead of HvlpReg. There
                    ' is no Doporucujici block, so those fields keep what Vynulovani_eReceptu
                    ' left.
                    Case 5
                        '----------------------------------------------------Chybí IPLP u předplatku
                        .TypRcp = "3"
                        .PocLeku = "1"
                        .PocSlozekIplp = "0"

                        With .Doklad
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            .PlatnostDo = Format(DateAdd(DateInterval.Month, 6, Now), "dd.MM.yyyy")
                            .Akutni = "1"
                            .Rodina = ""
                            .Preshranicni = ""
                            .Opakovani = "2"

                            With .Pacient
                                .Prijmeni = "Zkušební"
                                .Jmena = "Petr"
                                .DatumNarozeni = "20.08.1975"

                                .NazevUlice = "Nádražní"
                                .CisloPopisne = "25"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Dolní Ves"
                                .NazevCastiObce = "Horní Ves"
                                .NazevOkresu = ""
                                .Psc = "20000"

                                .DruhDokladu = ""
                                .CisloDokladu = ""
                                .Rob = ""
                                .Cp = "750820/5678"
                                .Zp = "111"
                                .Telefon = ""
                                .Email = ""
                                .Notifikace = ""
                                .Veznice = ""
                                .Hmotnost = ""
                                .Pohlavi = "M"
                            End With

                            With .Plp(0)
                                .Mnozstvi = "1"
                                .Navod = "Libovolný text"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = "A011"
                                .Uhrada = "0"
                                .Nezamenovat = "1"

                                With .HvlpNereg
                                    .Kod = ""
                                    .Atc = "V03AB19"
                                    .Nazev = "ANTICHOLIUM"
                                    .Forma = "INJ SOL"
                                    .Sila = "2MG/5ML"
                                    .CestaPodani = "IMS/IVN"
                                    .Baleni = "5X5ML"
                                End With
                            End With

                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = "0"
                            .Stav = "2"
                            .DruhPojisteni = ""
                            .ModryPruh = ""
                        End With

                    ' Scenario 6: a registered item with a Kod, Opakovani "7" and an empty
                    ' Doporucujici block. Otherwise it matches the layout of case 2.
                    Case 6
                        '----------------------------------------------------Chybný atribut
                        .TypRcp = "0"
                        .PocLeku = "1"
                        .PocSlozekIplp = "0"

                        With .Doklad
                            .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                            .PlatnostDo = Format(DateAdd(DateInterval.Month, 6, Now), "dd.MM.yyyy")
                            .Akutni = "1"
                            .Rodina = ""
                            .Preshranicni = ""
                            .Opakovani = "7"

                            With .Pacient
                                .Prijmeni = "Zkušební"
                                .Jmena = "Petr"
                                .DatumNarozeni = "20.08.1975"

                                .NazevUlice = "Nádražní"
                                .CisloPopisne = "25"
                                .CisloEvidencni = ""
                                .CisloOrientacni = ""
                                .NazevObce = "Dolní Ves"
                                .NazevCastiObce = "Horní Ves"
                                .NazevOkresu = ""
                                .Psc = "20000"

                                .DruhDokladu = ""
                                .CisloDokladu = ""
                                .Rob = ""
                                .Cp = "750820/5678"
                                .Zp = "111"
                                .Telefon = ""
                                .Email = ""
                                .Notifikace = ""
                                .Veznice = ""
                                .Hmotnost = ""
                                .Pohlavi = "M"
                            End With

                            With .Doporucujici
                                .Prijmeni = ""
                                .Jmena = ""
                                .Nazev = ""
                                .Icz = ""
                                .Icp = ""
                                .Ic = ""
                                .Dic = ""
                                .Telefon = ""
                                .Odbornost = ""
                            End With

                            With .Plp(0)

                                .Mnozstvi = "1"
                                .Navod = "Libovolný text"
                                .Diagnoza = "A001"
                                .PridruzenaDiagnoza = ""
                                .Uhrada = "0"
                                .Nezamenovat = "1"

                                .HvlpReg.Kod = "0059092"
                                .HvlpReg.Atc = "N02BE01"
                                .HvlpReg.Nazev = "PARALEN 500"
                                .HvlpReg.Forma = "TBL NOB"
                                .HvlpReg.Sila = "500MG"
                                .HvlpReg.CestaPodani = "POR"
                                .HvlpReg.Baleni = "20"

                            End With

                            .Pozn = "QuadeDex, s.r.o."
                            .UpozornitLekare = ""
                            .Stav = "2"
                            .DruhPojisteni = ""
                            .ModryPruh = ""
                        End With

                End Select

            End With

            ' True only means the record was filled without an exception. Whether the content is
            ' valid is decided later by Kontrola_Naplneni_eReceptu in Generace_eReceptu.
            Return True

        Catch ex As Exception
            ' This failure goes only to the log, and to a message box when HlaAll is set. Nothing
            ' is written to Answer.tmp here, so Generace_eReceptu just returns False.
            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs the generation steps in a fixed order. The first step that returns False ends the chain
    ''' with False. Only an exception thrown out of a step reaches the Catch, which records it in
    ''' Answer.tmp.
    ''' </summary>
    Private Shared Function Generace_eReceptu(inTestScenar As Integer) As Boolean
        'Generace eReceptu

        Try

            ' With ZVb6 set, nothing is generated and success is reported. Send_Zalozit_Predpis
            ' then uses whatever eRecept.tmp is already in GCestaTemp, because that file is not
            ' deleted beforehand.
            If ZVb6 Then Return True

            If Not Vzorove_Naplneni_eReceptu(inTestScenar) Then Return False

            ' This step runs after the sample filling and before the check, so
            ' Kontrola_Naplneni_eReceptu sees the record with these additions.
            If Not Doplneni_PU_do_eReceptu() Then Return False

            ' The check runs before the write, so a record that fails stops here and no new
            ' eRecept.tmp is produced in this run.
            If Not Kontrola_Naplneni_eReceptu() Then Return False

            ' Send_Zalozit_Predpis then looks for the result at GCestaTemp & "eRecept.tmp" and
            ' reads it back.
            If Not Zapis_eReceptu_do_TMP() Then Return False

            Return True

        Catch ex As Exception
            Logger.Error(ex)
            ' The method name is passed with the message so the entry in Answer.tmp shows which
            ' step failed.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_eReceptu")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Založení eReceptu: bez ZVb6 vzorový recept scénáře inTestScenar do eRecept.tmp, pak načtení
    ''' eRecept.tmp s kontrolou a odeslání (Zalozit_Predpis píše Answer.tmp).
    ''' </summary>
    Public Shared Sub Send_Zalozit_Predpis(inTestScenar As Integer)
        ' Send_Zalozit_Predpis returns nothing. Its outcome is known only from Answer.tmp, written
        ' either by Zalozit_Predpis or by Zapis_Chyby_do_Answer_TMP, and from the log.
        Try
            ' The item arrays (Plp and each Iplp.Slozka) exist only after Initialize.
            _lokeRecept.Doklad.Initialize()
            ' This loop must follow Doklad.Initialize, because Plp exists only after that call. It
            ' runs over as many Plp entries as Initialize created and gives each one's Iplp its
            ' own Slozka array.
            For i As Integer = 0 To _lokeRecept.Doklad.Plp.Length - 1
                _lokeRecept.Doklad.Plp(i).Iplp.Initialize()
            Next

            ' Outputs of an earlier run are removed first, so a stale Answer.tmp or stale code
            ' images cannot be read as this run's result. eRecept.tmp is not removed here, which
            ' is what the ZVb6 path relies on.
            File_Kill(GCestaTemp & "Answer.tmp")
            File_Kill(GCestaTemp & "BarCode.jpg")
            File_Kill(GCestaTemp & "QRCode.jpg")

            ' On False this exits without its own Answer entry. Any message comes from the steps
            ' inside Generace_eReceptu or from its Catch.
            If Not Generace_eReceptu(inTestScenar) Then Exit Sub

            ' On the normal path, Zapis_eReceptu_do_TMP has just returned True. With ZVb6 nothing
            ' was written, so this check turns a missing file into an Answer.tmp entry instead of
            ' a later failure.
            If Not File_Exists(GCestaTemp & "eRecept.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'eRecept.tmp' !", "Send_Zalozit_Predpis")
                Exit Sub
            End If

            ' Nacteni_eReceptu runs Kontrola_Naplneni_eReceptu itself, before it turns the dates
            ' into yyyy-MM-dd.
            If Not Nacteni_eReceptu(GCestaTemp & "eRecept.tmp") Then Exit Sub

            ' Runs only after the file has been written, read back and checked a second time, so
            ' sending uses the values as they came back through eRecept.tmp.
            Zalozit_Predpis()

        Catch ex As Exception
            ' Exceptions from Initialize, from deleting files or from sending end up here. Each is
            ' logged and written to Answer.tmp with this method's name.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Zalozit_Predpis")
        End Try
    End Sub

End Class
End Namespace
