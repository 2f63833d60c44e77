' Holds three shared helpers for a request that creates a voucher (TypZalozitPoukaz): one fills a
' sample voucher of type 1, 2 or 3, one fills the certificate, prescriber and message fields, and
' one validates and normalises the filled structure before it is used.
' Vzorove_Naplneni_ZalozitPoukaz leaves the certificate and prescriber fields alone, and
' Doplneni_PU_do_ePoukazu supplies them, so both must run before Kontrola_Naplneni_ZalozitPoukaz
' can pass. All three take the voucher ByRef and change it in place. The two filling helpers log
' any exception, show it in a message box and return False. The check instead sends its single
' failure text to Zapis_Chyby_do_Answer_TMP.
Imports System.Windows.Forms
Imports System.Web.HttpUtility
Imports RestSharp
Imports RestSharp.Serializers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters
Imports System.Xml.Serialization
Imports openeet.lite

Imports MelvoVan.ePoukazy
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports System.Data.OleDb

Imports Spravce_EET

Namespace ePoukazy
Partial Public Class ClassEPoukazy

#Region "Testovaci Vzory"

    ''' <summary>
    ''' Builds a test voucher of the requested type with a fixed patient, revision, diagnoses and
    ''' note. The paths come from the globals GCestaCise and GCestaData. Only types 1 to 3 get an
    ''' item section. Returns True when every assignment succeeds and False after any exception.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_ZalozitPoukaz(ByVal typPoukazu As Int32, ByRef ePoukaz As TypZalozitPoukaz) As Boolean

        Try
            ' Runs before every assignment below, so the sample values are written on top of
            ' whatever state Vynulovani_ZalozitPoukaz leaves and are not cleared by it afterwards.
            Vynulovani_ZalozitPoukaz(ePoukaz)

            ' The type is stored as text. Kontrola_Naplneni_ZalozitPoukaz later accepts only the
            ' texts 1, 2 or 3 here, so any other argument yields a voucher that fails the check.
            ePoukaz.TypPoukazu = MyStr(typPoukazu)
            ' The check rejects an empty value for either path or for the database name, so an
            ' empty GCestaCise or GCestaData makes the sample fail validation.
            ePoukaz.CestaCise = GCestaCise
            ePoukaz.CestaData = GCestaData
            ePoukaz.NazevMdb = "KartotekaI.mdb"

            With ePoukaz.Doklad
                'Doklad
                .DatumVystaveni = Format(Now, "dd.MM.yyyy")
                ' The validity end is 30 days after the moment of filling. It uses the same
                ' dd.MM.yyyy text format as the issue date, and Platne_Datum must accept that
                ' format.
                .PlatnostDo = Format(DateAdd(DateInterval.Day, 30, Now), "dd.MM.yyyy")
                ' An empty value is allowed here: the check rewrites anything other than 1 to 0,
                ' so this sample ends with Rodina set to 0.
                .Rodina = ""
                'pacient
                With .Pacient
                    .Prijmeni = "Novák"
                    .Jmena = "Jan"
                    .DatumNarozeni = "01.01.1970"
                    .NazevUlice = "Hlavní"
                    .CisloPopisne = "100"
                    .CisloEvidencni = ""
                    .CisloOrientacni = ""
                    .NazevObce = "Praha"
                    .NazevCastiObce = ""
                    .NazevOkresu = ""
                    .Psc = "11000"
                    ' The check overwrites this value. Rob becomes 1 only when both DruhDokladu
                    ' and CisloDokladu hold text. This sample sets neither, so unless they hold
                    ' text after the reset, the 1 written here becomes 2.
                    .Rob = "1"
                    ' The slash is allowed on input. The check strips it, leaving a 10-character
                    ' value that meets the required length of 9 or 10.
                    .Cp = "700101/0000"
                    .Zp = "111"
                    .Telefon = "777123456"
                    .Email = "jan.novak@softfirma.example"
                    ' Choosing SMS makes the patient phone mandatory in the check, which is why a
                    ' phone number is filled above.
                    .Notifikace = "SMS"
                    .Veznice = ""
                    .Hmotnost = ""
                    ''Pokud pacient nepouzivá zdravotnický prostředek, pole vynechat nebo v tagu poslat pouze prázdný řetězec
                    .Pohlavi = "M"
                End With

                'revize
                With .Revize
                    .SpecifikacePozadavku = ""
                    .Zduvodneni = ""
                    .ZadankaPzs = ""
                    .DatumSignalniKod = ""
                    .DatumPodani = ""
                End With

                ' The count matches the single item written at index 0 in whichever type branch
                ' runs below.
                .PocZpl = "1"

                ' Types outside 1 to 3 fill no item section and raise no error here. The bad type
                ' is caught only later, by the check on TypPoukazu.
                Select Case typPoukazu
                    Case 1
                        'Foniatrická pomůcka
                        With .Foniatricka
                            ' Writing to index 0 needs Zpl to be an allocated array with at least
                            ' one element. Otherwise the assignment throws, the Catch shows the
                            ' message and the method returns False.
                            With .Zpl(0)
                                .Kod = ""
                                .Nazev = ""
                                .Skupina = ""
                                .Mnozstvi = ""
                                .Mj = ""
                                .Uhrada = ""
                                .Nezamenovat = ""
                                .IdZpZdroj = ""
                            End With
                            ' Type 1 leaves the item and its group empty. Only the type 3 branch
                            ' fills real item data.
                            .IndikacniSkupina = ""
                        End With
                    Case 2
                        'Optická pomůcka
                        With .Opticka
                            With .Zpl(0)
                                .Kod = ""
                                .Nazev = ""
                                .Skupina = ""
                                .Mnozstvi = ""
                                .Mj = ""
                                .Uhrada = ""
                                .Nezamenovat = ""
                                .IdZpZdroj = ""
                            End With
                            .TypPomucky = ""
                            .Vzdalenost = ""
                            .BifokalniTyp = ""
                            .AbsorpcniVrstva = ""
                            ' Both eye blocks are filled field by field with empty strings, so the
                            ' sample carries no optical values for either eye.
                            With .PraveOko
                                .SferaDioptrie = ""
                                .CylindrDp = ""
                                .CylindrOsa = ""
                                .Addice = ""
                                .OdchylkaVertikalni = ""
                                .OdchylkaVertikalniPrisma = ""
                                .OdchylkaHorizontalni = ""
                                .OdchylkaHorizontalniPrisma = ""
                                .PrismaDp = ""
                                .PrismaBasis = ""
                            End With
                            With .LeveOko
                                .SferaDioptrie = ""
                                .CylindrDp = ""
                                .CylindrOsa = ""
                                .Addice = ""
                                .OdchylkaVertikalni = ""
                                .OdchylkaVertikalniPrisma = ""
                                .OdchylkaHorizontalni = ""
                                .OdchylkaHorizontalniPrisma = ""
                                .PrismaDp = ""
                                .PrismaBasis = ""
                            End With
                            ' One glass entry is declared, matching the single ProvedeniSkel(0)
                            ' assignment on the next line. That assignment likewise needs the
                            ' array to have an element at index 0.
                            .PocSkel = "1"
                            .ProvedeniSkel(0) = ""
                        End With
                    Case 3
                        'Léčebna
                        With .Lecebna
                            With .Zpl(0)
                                ' Only this branch supplies a real item code, name, group,
                                ' quantity and flags, so type 3 is the only sample that carries a
                                ' complete item.
                                .Kod = "5001514"
                                .Nazev = "DĚTSKÁ ORTOPEDICKÁ OBUV S PEVNÝM VEDENÍM PATY"
                                .Skupina = "04"
                                .Mnozstvi = "1"
                                .Mj = ""
                                .Uhrada = "1"
                                .Nezamenovat = "1"
                                .IdZpZdroj = ""
                            End With
                            .StupenInkontinence = ""
                            .Docasna = "0"
                            .DocasnaPocetMesicu = "5"
                            .VlastnikZp = ""
                            .Repasovana = ""
                            .IcpDelegujicihoOl = ""
                        End With
                End Select

                ' The declared count of 3 matches the three entries Dg(0) to Dg(2). Dg must
                ' already have at least three slots, or the Catch path is taken.
                .PocDg = "3"
                .Dg(0) = "A000"
                .Dg(1) = "B000"
                .Dg(2) = "C000"
                .Pozn = "Poznámka"
                .PoznamkaPredepisujiciProZp = "Poznámka předepisujího pro ZP"
                .DruhPojisteni = "1"
                .StavPoukazu = "2"
                .StavSchvalovani = "0"
            End With
            ' The check accepts only 0 or 1 here and forces any other value to 0.
            ePoukaz.AnoPdf = "0"

            Return True
        Catch ex As Exception
            ' Failure is reported twice, once to the log and once to the user. The caller only
            ' sees False and has to check the return value itself.
            Logger.Error(ex)
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Fills the signing and service certificate data and the prescriber's login and contact
    ''' details from one of two fixed sets, chosen by test. It then sets the message header, which
    ''' is the same in both cases. It does not check the values; Kontrola_Naplneni_ZalozitPoukaz
    ''' does that afterwards.
    ''' </summary>
    Private Shared Function Doplneni_PU_do_ePoukazu(ByRef ePoukaz As TypZalozitPoukaz, ByVal test As Boolean) As Boolean

        Try

            ' Only the certificate and prescriber blocks depend on the flag. The Zprava block
            ' after the If is shared by both branches.
            If test = True Then
                '**********************************************************************************************************
                'Certifikát (PU pro podpis)
                '**********************************************************************************************************
                ePoukaz.QCertSn = "<TEST_QCERT_SN>"
                ePoukaz.QCertSubj = "Ing. Jan Novák"
                '**********************************************************************************************************
                'certifikát SÚKL (PU - Přihlášení [Vývojové PU])
                '**********************************************************************************************************
                ePoukaz.SuklSn = "<TEST_SUKL_SN>"
                ePoukaz.SuklSubj = "Softfirma, s.r.o."

                '**********************************************************************************************************
                'Predepisující lékař
                '**********************************************************************************************************
                With ePoukaz.Doklad.Predepisujici
                    ' This value is exactly 36 characters long, which is the exact length the
                    ' check demands for Uzivatel.
                    .Uzivatel = "00000000-0000-0000-0000-000000000000"
                    .Password = "<TEST_PASSWORD>"
                    .Oddeleni = "Ordinace praktického lékaře"
                    .Icz = ""
                    ' Icp has 8 digits and Pzs has 11, matching the exact numeric lengths required
                    ' by the check. Icz is left empty, which the check allows because it only
                    ' tests Icz when it holds text.
                    .Icp = "57158311"
                    .Pzs = "00000911485"
                    ' The number has no spaces and starts with +420. The check removes spaces,
                    ' cuts the number to 20 characters and then needs Platny_Telefon to accept it.
                    .Telefon = "+420777123456"
                    .Email = "jan.novak@softfirma.example"
                    ' The check requires Odbornost to be exactly 3 characters whenever it is
                    ' filled, and this value is.
                    .Odbornost = "ORP"
                    ' The check rejects a missing signature and also the literal word PODPIS in
                    ' any letter case.
                    .Podpis = "MUDr. Testovací Josef"
                End With
            Else
                '**********************************************************************************************************
                'Certifikát (PU pro podpis)
                '**********************************************************************************************************
                ePoukaz.QCertSn = "<QCERT_SN>"
                ePoukaz.QCertSubj = "MUDr. Marie Dvořáková"
                '**********************************************************************************************************
                'certifikát SÚKL (PU)
                '**********************************************************************************************************
                ePoukaz.SuklSn = "<SUKL_SN>"
                ePoukaz.SuklSubj = "MUDr. Dvořáková Marie"

                '**********************************************************************************************************
                'Predepisující lékař
                '**********************************************************************************************************
                With ePoukaz.Doklad.Predepisujici
                    ' The production branch sets the same prescriber fields as the test branch, so
                    ' a voucher filled either way faces the same length and format rules in the
                    ' check.
                    .Uzivatel = "00000000-0000-0000-0000-000000000000"
                    .Password = "<PASSWORD>"
                    .Oddeleni = "Ordinace praktickéh lékaře pro děti a dorost"
                    .Icz = ""
                    .Icp = "57158311"
                    .Pzs = "00000003371"
                    .Telefon = "+420777123456"
                    .Email = "marie.dvorakova@ordinace.example"
                    .Odbornost = "ORP"
                    .Podpis = "MUDr. Dvořáková Marie"
                End With
            End If

            '**********************************************************************************************************
            'Zprava
            '**********************************************************************************************************
            With ePoukaz.Zprava
                ' The check demands exactly 7 characters for VerzeDr and exactly 12 for SwKlienta.
                ' Both values set here have those lengths, so changing either one must keep the
                ' length.
                .VerzeDr = "202311A"
                .SwKlienta = "Softfirmasro"
            End With

            ' True means only that no assignment threw. Whether the values are acceptable is
            ' decided by Kontrola_Naplneni_ZalozitPoukaz.
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Validates the voucher one field at a time and stops at the first failure. It also normalises
    ''' fields in place: it truncates long texts, strips slashes and spaces, derives Rob and
    ''' defaults Rodina, DruhPojisteni and AnoPdf. Changes made before a failure stay in the
    ''' caller's structure. The result is True only when every check passes.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_ZalozitPoukaz(ByRef ePoukaz As TypZalozitPoukaz) As Boolean

        ' Each failing check sets this text just before Return False. The Finally block then
        ' writes it, so an empty value at the end means success.
        Dim pomText As String = ""

        Try

            ' The first failing check decides the outcome, so only one message is ever written per
            ' call. Reordering the checks changes which error the user sees when several fields
            ' are wrong.
            If Je_Text(ePoukaz.QCertSn) = False Then
                pomText = "Schází seriové číslo kvalifikovaného certifikátu !"
                Return False
            End If
            If Je_Text(ePoukaz.QCertSubj) = False Then
                pomText = "Schází vlastník kvalifikovaného certifikátu !"
                Return False
            End If

            If Je_Text(ePoukaz.SuklSn) = False Then
                pomText = "Schází seriové číslo certifikátu SÚKL !"
                Return False
            End If
            If Je_Text(ePoukaz.SuklSubj) = False Then
                pomText = "Schází vlastník certifikátu SÚKL !"
                Return False
            End If

            If Je_Text(ePoukaz.CestaCise) = False Then
                pomText = "Schází zadání cesty k číselníkům !"
                Return False
            End If

            If Je_Text(ePoukaz.CestaData) = False Then
                pomText = "Schází zadání cesty k databázi pacienta !"
                Return False
            End If
            If Je_Text(ePoukaz.NazevMdb) = False Then
                pomText = "Schází zadání názvu databáze !"
                Return False
            End If

            ' All three comparisons are text comparisons, so a value such as " 1" or "01" is
            ' rejected even though it reads as the number 1.
            If ePoukaz.TypPoukazu <> "1" And ePoukaz.TypPoukazu <> "2" And ePoukaz.TypPoukazu <> "3" Then
                pomText = "Chybný typ Poukazu (1, 2, 3) !"
                Return False
            End If

            '************************************************************************************************************************
            '************************************************************************************************************************
            With ePoukaz.Doklad
                '************************************************************************************************************************
                '' Datum vystaveni
                '************************************************************************************************************************
                If Platne_Datum(.DatumVystaveni) = False Then
                    pomText = "Schází nebo neplatné datum vystavení Poukazu !"
                    Return False
                End If
                '************************************************************************************************************************
                '' Datum platnosti poukazu
                '************************************************************************************************************************
                If Platne_Datum(.PlatnostDo) = False Then
                    pomText = "Schází nebo neplatné datum platnosti Poukazu !"
                    Return False
                End If

                ' Normalises every value except exactly 1 to 0, so empty, null-like or unexpected
                ' texts never cause a failure here.
                If .Rodina <> "1" Then .Rodina = "0"

                '************************************************************************************************************************
                'Udaje pacienta
                '************************************************************************************************************************
                With .Pacient
                    '---------------------------------------------------------------------------------------------------------
                    '----------- Prijmeni
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Prijmeni) = False Then
                        pomText = "Schází příjmení pacienta !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- Jmena pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Jmena) = False Then
                        pomText = "Schází jméno pacienta !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- datum narozeni
                    '---------------------------------------------------------------------------------------------------------
                    If Platne_Datum(.DatumNarozeni) = False Then
                        pomText = "Schází nebo neplatné datum narození pacienta !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- udaje adresy pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.NazevUlice) = False Then
                        pomText = "Schází název ulice pacienta !"
                        Return False
                    End If
                    If Je_Text(.CisloPopisne) = False Then
                        pomText = "Schází číslo popisné u adresy pacienta !"
                        Return False
                    End If
                    ' Truncation happens only after the presence check, so an overlong house
                    ' number is shortened to its first 5 characters instead of being rejected.
                    If .CisloPopisne.Length > 5 Then .CisloPopisne = Left(.CisloPopisne, 5)
                    If Je_Text(.NazevObce) = False Then
                        pomText = "Schází název obce pacienta !"
                        Return False
                    End If
                    ' Example: 11000 passes because it has 5 characters and is numeric. "110 00"
                    ' fails on length, and a value with a letter fails IsNumeric.
                    If Je_Text(.Psc) = False Or Len(.Psc) <> 5 Or IsNumeric(.Psc) = False Then
                        pomText = "Schází PSČ, chybná dálka nebo chybný znak PSČ pacienta (5 číslic bez mezery) !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    ''Doklad pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.DruhDokladu) = True Then
                        ' CisloDokladu is read through .Length here, so a null number with a
                        ' filled type throws and goes to the Catch, which records the exception
                        ' text instead of a specific message.
                        If .CisloDokladu.Length > 9 Then
                            pomText = "Chybný počet znaků v čísle dokladu (max.9) !"
                            Return False
                        End If
                        If .DruhDokladu <> "ID" And .DruhDokladu <> "P" Then
                            pomText = "Chybně zadaný druh dokladu (ID-občanský průkaz, P-cestovní pas) !"
                            Return False
                        End If
                    End If
                    ' A filled type with an empty number is rejected. Together with the next
                    ' block, this means type and number must either both be present or both be
                    ' empty.
                    If Je_Text(.DruhDokladu) = True Then
                        If Je_Text(.CisloDokladu) = False Then
                            pomText = "Schází číslo dokladu !"
                            Return False
                        End If
                    End If
                    ' Covers a number given without a type: an empty DruhDokladu is neither ID nor
                    ' P, so this fails.
                    If Je_Text(.CisloDokladu) = True Then
                        If .DruhDokladu <> "ID" And .DruhDokladu <> "P" Then
                            pomText = "Zádáváte-li císlo dokladu, musíte zadat správný druh dokladu (ID-občanský průkaz, P-cestovní pas) !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- duvod navstevy (ROB-1, rodna cislo-1)
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.DruhDokladu) = True And Je_Text(.CisloDokladu) = True Then
                        .Rob = "1"
                    Else
                        .Rob = "2"
                    End If
                    ' The range test runs on the value just derived above, not on the caller's
                    ' original input.
                    If Je_Text(.Rob) = True Then
                        If .Rob <> "1" And .Rob <> "2" And .Rob <> "3" Then
                            pomText = "Chybný typ ROB (1-ECD, 2-JPDN, 1-JPDNA) !"
                            Return False
                        End If
                    End If

                    '---------------------------------------------------------------------------------------------------------
                    '----------- CP
                    '---------------------------------------------------------------------------------------------------------
                    .Cp = .Cp.Replace("/", "")
                    If Je_Text(.Cp) = False Or (Len(.Cp) <> 9 And Len(.Cp) <> 10) Then
                        pomText = "Schází, chybná délka nebo chybný znak čísla pojištěnce (9-10 číslic bez lomítka) !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- ZP pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Zp) = True Then
                        If Je_Text(.Zp) = False Or Len(.Zp) <> 3 Or IsNumeric(.Zp) = False Then
                            pomText = "Schází, chybná délka nebo chybný znak pojistovny pacienta (3 číslice) !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- mail pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Email) = True Then
                        If Len(.Email) < 3 Then
                            pomText = "Nesprávné zadání emailu pacienta !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '---------- Notifikace pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Notifikace) = True Then
                        If UCase(.Notifikace) <> "SMS" And UCase(.Notifikace) <> "EMAIL" Then
                            pomText = "Chybně zadaná notifikace (SMS x EMAIL) !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- telefonni cislo pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Telefon) = True Then
                        ' The patient phone is cut to 20 characters before spaces are removed. A
                        ' spaced input longer than 20 characters can therefore lose digits at the
                        ' end, and the result may be shorter than 20.
                        .Telefon = Mid(.Telefon, 1, 20)
                        .Telefon = Replace(MyStr(.Telefon), " ", "")
                        If Platny_Telefon(.Telefon) = False Then
                            pomText = "Chybně zadané číslo telefonu pacienta (povolené znaky jsou: číslice, mezery, +420 na začátku)."
                            Return False
                        End If
                    End If
                    ' SMS notification needs a phone. This test runs after the phone has been
                    ' normalised, so a phone made only of spaces counts as missing if Je_Text
                    ' treats the now-empty string as no text.
                    If UCase(.Notifikace) = "SMS" Or UCase(.Notifikace) = "SMS1" Or UCase(.Notifikace) = "SMS2" Then
                        If Je_Text(.Telefon) = False Then
                            pomText = "Požadujete-li zaslání ePoukazu esemeskou, je nutno zadat mobil pacienta !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- vězeneni pacienta
                    '---------------------------------------------------------------------------------------------------------
                    .Veznice = Mid(.Veznice, 1, 200)
                    '---------------------------------------------------------------------------------------------------------
                    '----------- hmotnost pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Hmotnost) = True Then
                        If IsNumeric(.Hmotnost) = False Then
                            pomText = "Nesprávné zadání hmotnosti pacienta !"
                            Return False
                        End If
                        If MyCSng(.Hmotnost) < 0.5 Then
                            .Hmotnost = ""
                        End If
                    End If

                    '---------------------------------------------------------------------------------------------------------
                    '----------- pohlavi pacienta
                    '---------------------------------------------------------------------------------------------------------
                    If UCase(.Pohlavi) = "M" Or UCase(.Pohlavi) = "Z" Then
                    Else
                        pomText = "Chybný typ pohlavi pacienta (M,Z) !"
                        Return False
                    End If
                End With

                '************************************************************************************************************************
                '************************************************************************************************************************
                'informace o předepisujícím lékaři
                '************************************************************************************************************************
                '************************************************************************************************************************
                With .Predepisujici
                    '------- iduzivatele
                    If Je_Text(.Uzivatel) = False Or Len(.Uzivatel) <> 36 Then
                        pomText = "Schází nebo chybná délka ID lékaře !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- nazev oddeleni predepisujiciho lekare
                    '---------------------------------------------------------------------------------------------------------
                    If Len(.Oddeleni) > 200 Then
                        .Oddeleni = Mid(.Oddeleni, 1, 200)
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- ICZ predepisujiciho lekare
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Icz) = True Then
                        If Len(.Icz) <> 8 Or IsNumeric(.Icz) = False Then
                            pomText = "Chybná délka nebo chybný znak IČZ předepisujícího lékaře (8 číslic) !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- ICP predepisujiciho lekare
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Icp) = False Or Len(.Icp) <> 8 Or IsNumeric(.Icp) = False Then
                        pomText = "Schází, chybná délka nebo chybný znak IČP předepisujícího lékaře (8 číslic) !"
                        Return False
                    End If

                    '---------------------------------------------------------------------------------------------------------
                    '----------- kod pracoviste predepisujiciho lekare
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Pzs) = False Or Len(.Pzs) <> 11 Or IsNumeric(.Pzs) = False Then
                        pomText = "Schází, chybná délka nebo chybný znak kódu pracoviště předepisujícího lékaře (11 číslic) !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- telefonni cislo predepisujiciho
                    '---------------------------------------------------------------------------------------------------------
                    .Telefon = Replace(MyStr(.Telefon), " ", "")
                    If Je_Text(.Telefon) = True Then
                        .Telefon = Mid(.Telefon, 1, 20)
                        If Platny_Telefon(.Telefon) = False Then
                            pomText = "Chybně zadané číslo telefonu předepisujícího lékaře (povolené znaky jsou: číslice, mezery, +420 na začátku)."
                            Return False
                        End If
                    Else
                        pomText = "Schází telefon předepisujícího lékaře !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- mail predepisujiciho
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Email) = True Then
                        If Len(.Email) < 3 Then
                            pomText = "Nesprávné zadání emailu předepisujícího lékaře !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- odbornost predepisujiciho
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Odbornost) = True Then
                        If Len(.Odbornost) <> 3 Then
                            pomText = "Chybná délka SÚKL odbornosti předepisujícího lékaře (3 znaky) !"
                            Return False
                        End If
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- heslo ambulance predepisujiciho lekare
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Password) = False Then
                        pomText = "Není zadáno heslo ambulance, ePoukaz nelze odeslat !"
                        Return False
                    End If
                    '---------------------------------------------------------------------------------------------------------
                    '----------- podpis predepisujiciho lekare
                    '---------------------------------------------------------------------------------------------------------
                    If Je_Text(.Podpis) = False Then
                        pomText = "Není zadáno jméno lékaře, ePoukaz nelze odeslat !"
                        Return False
                    End If
                    ' The comparison ignores case, so Podpis, PODPIS and podpis are all rejected
                    ' as a signature.
                    If UCase(.Podpis) = "PODPIS" Then
                        pomText = "Chybně zadané jméno lékaře(podpis), ePoukaz nelze odeslat !"
                        Return False
                    End If
                End With

                '---------------------------------------------------------------------------------------------------------
                '----------- poznamka predepisujiciho lekare
                '---------------------------------------------------------------------------------------------------------
                .Pozn = Mid(.Pozn, 1, 1000)
                '---------------------------------------------------------------------------------------------------------
                '----------- rezim financovani
                '---------------------------------------------------------------------------------------------------------
                If Je_Text(.DruhPojisteni) = False Then
                    .DruhPojisteni = "0"
                End If
                If .DruhPojisteni <> "0" And .DruhPojisteni <> "1" And .DruhPojisteni <> "2" And .DruhPojisteni <> "3" And .DruhPojisteni <> "4" Then
                    pomText = "Je-li zadán druh pojištění, musí být (0-4) nebo prázdný řetězec !"
                    Return False
                End If
            End With

            '************************************************************************************************************************
            'Zprava o datovem rozhrani
            '************************************************************************************************************************
            With ePoukaz.Zprava
                ' Both message-header fields are mandatory with exact lengths: 7 characters for
                ' the interface version and 12 for the client software name.
                If Je_Text(.VerzeDr) = False Or Len(.VerzeDr) <> 7 Then
                    pomText = "Chybně zadané číslo verze datového rozhraní SÚKL (musí být 7 znaků) !"
                    Return False
                End If
                If Je_Text(.SwKlienta) = False Or Len(.SwKlienta) <> 12 Then
                    pomText = "Chybně zadaný název odesílající programu (musí být 12 znaků) !"
                    Return False
                End If
            End With

            '---------------------------------------------------------------------------------------------------------
            '----------- pdf ANO/NE
            '---------------------------------------------------------------------------------------------------------
            If Je_Text(ePoukaz.AnoPdf) = False Then
                ePoukaz.AnoPdf = "0"
            End If
            If ePoukaz.AnoPdf <> "0" And ePoukaz.AnoPdf <> "1" Then
                ePoukaz.AnoPdf = "0"
            End If

            ' pomText is still empty on this path, so the Finally block writes nothing for a
            ' successful check.
            Return True

        Catch ex As Exception
            Logger.Error(ex)
            ' The exception text becomes the failure message, so an unexpected error is written
            ' through the same Finally path as a validation failure.
            pomText = ex.Message
            Return False
        Finally

            ' The Finally block runs after every Return. This is why each check sets pomText
            ' before returning; the method name passed along identifies where the message came
            ' from.
            If Je_Text(pomText) = True Then
                Zapis_Chyby_do_Answer_TMP(pomText, "Kontrola_Naplneni_ZalozitPoukaz")
            End If

        End Try

    End Function

End Class
End Namespace
