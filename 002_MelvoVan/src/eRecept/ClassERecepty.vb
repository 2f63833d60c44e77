' Builds the request object for creating an electronic prescription from the shared _lokeRecept
' data. Along the way it copies selected values into the shared records
' ClassPdfPruv.RecEReceptXmlPdfPruv and ClassSendSms.RecEReceptSms. Its one shared function works
' in a fixed order: the document header, the patient, the prescriber, the recommending physician,
' the prescribed items, the remaining header codes and finally the message envelope. Text codes
' are mapped onto the service enums together with their Specified flags. _lokeRecept must be
' filled before the call. The shared PDF and SMS records are written as the function runs, so they
' keep whatever was copied before any failure. On an exception the error is logged and recorded,
' and Nothing is returned.
Imports System.Deployment.Application
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.Xml.Serialization

Imports Newtonsoft.Json

Imports MelvoVan.CUERService
Imports MelvoVan.elreg.roles.tDrEuProvider.tv29
Imports MelvoVan.KlPoskytovatel
Imports MelvoVan.Common
Imports MelvoVan.CUDZService
Imports MelvoVan.VZP.VzpGsez.ItemProcessor
Imports openeet.lite


Namespace eRecept
Partial Public Class ClassERecepty
#Region "ERECEPT CUER SERVICE"

    ''' <summary>
    ''' Returns a fully populated zalozeni_predpisu_erp_dotaz_type, or Nothing if any step throws.
    ''' Fields are filled only when Je_Text reports text for the source value, so empty inputs leave
    ''' request fields unset. Enum-typed fields are chosen by converting code strings with MyCInt
    ''' and matching fixed numbers. There are no parameters: everything is read from _lokeRecept,
    ''' and the PDF and SMS records are written as side effects.
    ''' </summary>
    Private Shared Function Fill_ZalozeniPredpisuDotaz() As zalozeni_predpisu_erp_dotaz_type
        ' Assigned only at the end of the Try block or in the Catch, so the caller gets either the
        ' complete object or Nothing, never a half-built one.
        Dim vystup As zalozeni_predpisu_erp_dotaz_type
        Dim pocetZlk As Integer
        Dim pocetSlozek As Integer
        ' Reused as a scratch holder for several code strings in turn: each item's Uhrada, then
        ' UpozornitLekare, Stav and DruhPojisteni.
        Dim uhr As String
        ' Starts empty so the first address part gets no leading comma; each later part is
        ' appended after a comma.
        Dim celaAdresa As String = ""
        Dim vysl As New zalozeni_predpisu_erp_dotaz_type
        Try
            With _lokeRecept.Doklad
                vysl.Doklad = New zalozeni_predpisu_erp_doklad_dotaz_type()
                ' If the source date cannot be converted, Convert.ToDateTime throws and the
                ' function returns Nothing through the Catch.
                vysl.Doklad.DatumVystaveni = Convert.ToDateTime(.DatumVystaveni)
                vysl.Doklad.DatumVystaveni = Format(vysl.Doklad.DatumVystaveni, "yyyy-MM-dd")
                ' The PDF record receives the yyyy-MM-dd text form of the issue date, not a date
                ' value.
                ClassPdfPruv.RecEReceptXmlPdfPruv.DatumVystaveni = Format(vysl.Doklad.DatumVystaveni, "yyyy-MM-dd")
                vysl.Doklad.PlatnostDo = Convert.ToDateTime(.PlatnostDo)
                vysl.Doklad.PlatnostDo = Format(vysl.Doklad.PlatnostDo, "yyyy-MM-dd")
                ' Validity end date follows the same convert-then-format steps as the issue date,
                ' and the PDF gets the same text form.
                ClassPdfPruv.RecEReceptXmlPdfPruv.PlatnostDo = Format(vysl.Doklad.PlatnostDo, "yyyy-MM-dd")

                ' These flags go into the PDF record as raw text, while the request below turns
                ' them into Booleans.
                ClassPdfPruv.RecEReceptXmlPdfPruv.Akutni = .Akutni
                ClassPdfPruv.RecEReceptXmlPdfPruv.Rodina = .Rodina
                ClassPdfPruv.RecEReceptXmlPdfPruv.Preshranicni = .Preshranicni
                ClassPdfPruv.RecEReceptXmlPdfPruv.DruhPojisteni = .DruhPojisteni

                ' For the PDF only "0" and "1" pass through and any other text becomes empty; when
                ' there is no text, the PDF field keeps whatever it held before.
                If ClassFce.Je_Text(.UpozornitLekare) Then
                    If .UpozornitLekare = "0" Then
                        ClassPdfPruv.RecEReceptXmlPdfPruv.UpozornitLekare = "0"
                    ElseIf .UpozornitLekare = "1" Then
                        ClassPdfPruv.RecEReceptXmlPdfPruv.UpozornitLekare = "1"
                    Else
                        ClassPdfPruv.RecEReceptXmlPdfPruv.UpozornitLekare = ""
                    End If
                End If

                ' Only the exact text "1" gives True; "0", empty or any other text gives False.
                If .Akutni = "1" Then
                    vysl.Doklad.Akutni = True
                Else
                    vysl.Doklad.Akutni = False
                End If

                ' The Specified flag is always set, so the serializer writes Akutni even when it
                ' is False.
                vysl.Doklad.AkutniSpecified = True

                ' Same rule as Akutni: only "1" is True and the flag is always marked Specified.
                If .Rodina = "1" Then
                    vysl.Doklad.Rodina = True
                Else
                    vysl.Doklad.Rodina = False
                End If

                vysl.Doklad.RodinaSpecified = True

                ' Same rule again: only "1" is True and the value is always marked Specified.
                If .Preshranicni = "1" Then
                    vysl.Doklad.Preshranicni = True
                Else
                    vysl.Doklad.Preshranicni = False
                End If

                vysl.Doklad.PreshranicniSpecified = True

                ' Repetition is sent only for counts above 1; for example "3" sends 3, while "0"
                ' or "1" leaves OpakovaniSpecified unset so the element is omitted.
                If ClassFce.MyCInt(.Opakovani) > 1 Then
                    vysl.Doklad.Opakovani = ClassFce.MyCInt(.Opakovani)
                    ClassPdfPruv.RecEReceptXmlPdfPruv.Opakovani = .Opakovani.ToString
                    vysl.Doklad.OpakovaniSpecified = True
                End If

                ' The nested patient objects are created up front so the field assignments below
                ' never dereference Nothing.
                vysl.Doklad.Pacient = New ulozeni_pacient_type()
                vysl.Doklad.Pacient.Totoznost = New totoznost_type()
                vysl.Doklad.Pacient.Totoznost.Jmeno = New jmeno_osoby_type()
                vysl.Doklad.Pacient.Totoznost.Adresa = New adresa_type()

                '-----------Pacient-----------------------------------------------------------------------------------

                vysl.Doklad.Pacient.Pohlavi = New pohlavi()
                ' PohlaviSpecified is set before the patient's sex is checked; if Pohlavi is empty
                ' or not M/F, the flag stays True with the value from New pohlavi().
                vysl.Doklad.Pacient.PohlaviSpecified = True

                With .Pacient
                    ' The surname goes to the request unchanged but to the PDF in upper case.
                    If ClassFce.Je_Text(.Prijmeni) Then
                        vysl.Doklad.Pacient.Totoznost.Jmeno.Prijmeni = .Prijmeni
                        ClassPdfPruv.RecEReceptXmlPdfPruv.Prijmeni = UCase(.Prijmeni.ToString)
                    End If
                    If ClassFce.Je_Text(.Jmena) Then
                        vysl.Doklad.Pacient.Totoznost.Jmeno.Jmena = .Jmena
                        ClassPdfPruv.RecEReceptXmlPdfPruv.Jmeno = .Jmena.ToString
                    End If
                    ' The birth date is converted and formatted like the document dates, and it is
                    ' marked Specified only when present.
                    If ClassFce.Je_Text(.DatumNarozeni) Then
                        vysl.Doklad.Pacient.Totoznost.DatumNarozeni = Convert.ToDateTime(.DatumNarozeni)
                        vysl.Doklad.Pacient.Totoznost.DatumNarozeni = Format(vysl.Doklad.Pacient.Totoznost.DatumNarozeni, "yyyy-MM-dd")
                        ClassPdfPruv.RecEReceptXmlPdfPruv.DatumNarozeni = Format(vysl.Doklad.Pacient.Totoznost.DatumNarozeni, "yyyy-MM-dd")
                        vysl.Doklad.Pacient.Totoznost.DatumNarozeniSpecified = True
                    End If

                    ' Street, house number, town and postal code are each joined into celaAdresa
                    ' only when present. For example "Dlouha", "12", "Brno", "60200" gives
                    ' "Dlouha,12,Brno,60200", and a missing part leaves no empty comma.
                    If ClassFce.Je_Text(.NazevUlice) Then
                        If ClassFce.Je_Text(celaAdresa) Then
                            celaAdresa += "," & .NazevUlice
                        Else
                            celaAdresa = .NazevUlice
                        End If
                        vysl.Doklad.Pacient.Totoznost.Adresa.NazevUlice = .NazevUlice
                        ClassPdfPruv.RecEReceptXmlPdfPruv.UliPac = .NazevUlice
                    End If
                    If ClassFce.Je_Text(.CisloPopisne) Then
                        If ClassFce.Je_Text(celaAdresa) Then
                            celaAdresa += "," & .CisloPopisne
                        Else
                            celaAdresa = .CisloPopisne
                        End If
                        vysl.Doklad.Pacient.Totoznost.Adresa.CisloPopisne = .CisloPopisne
                        ClassPdfPruv.RecEReceptXmlPdfPruv.CPPac = .CisloPopisne
                    End If
                    ' These address parts go only into the structured address; they are not added
                    ' to celaAdresa or the PDF.
                    If ClassFce.Je_Text(.CisloEvidencni) Then vysl.Doklad.Pacient.Totoznost.Adresa.CisloEvidencni = .CisloEvidencni
                    If ClassFce.Je_Text(.CisloOrientacni) Then vysl.Doklad.Pacient.Totoznost.Adresa.CisloOrientacni = .CisloOrientacni

                    If ClassFce.Je_Text(.NazevObce) Then

                        If ClassFce.Je_Text(celaAdresa) Then
                            celaAdresa += "," & .NazevObce
                        Else
                            celaAdresa = .NazevObce
                        End If
                        vysl.Doklad.Pacient.Totoznost.Adresa.NazevObce = .NazevObce
                        ClassPdfPruv.RecEReceptXmlPdfPruv.MistoPac = .NazevObce
                    End If
                    ' Town part and district are likewise only set on the structured address.
                    If ClassFce.Je_Text(.NazevCastiObce) Then vysl.Doklad.Pacient.Totoznost.Adresa.NazevCastiObce = .NazevCastiObce
                    If ClassFce.Je_Text(.NazevOkresu) Then vysl.Doklad.Pacient.Totoznost.Adresa.NazevOkresu = .NazevOkresu
                    If ClassFce.Je_Text(.Psc) Then
                        If ClassFce.Je_Text(celaAdresa) Then
                            celaAdresa += "," & .Psc
                        Else
                            celaAdresa = .Psc
                        End If
                        vysl.Doklad.Pacient.Totoznost.Adresa.PSC = .Psc
                        ClassPdfPruv.RecEReceptXmlPdfPruv.PscPac = .Psc
                    End If

                    If ClassFce.Je_Text(.DruhDokladu) Then vysl.Doklad.Pacient.Totoznost.DruhDokladu = .DruhDokladu
                    If ClassFce.Je_Text(.CisloDokladu) Then vysl.Doklad.Pacient.Totoznost.CisloDokladu = .CisloDokladu
                    ' The numeric test guards the Select, but the Case labels compare the raw
                    ' text. A value such as "4" matches no case, so ROB keeps its current value
                    ' while ROBSpecified is still set True.
                    If ClassFce.MyCInt(.Rob) > 0 Then
                        Select Case .Rob
                            Case "1"
                                vysl.Doklad.Pacient.Totoznost.ROB = rob_ztotozneni.ECD
                            Case "2"
                                vysl.Doklad.Pacient.Totoznost.ROB = rob_ztotozneni.JPDN
                            Case "3"
                                vysl.Doklad.Pacient.Totoznost.ROB = rob_ztotozneni.JPDNA
                        End Select
                        vysl.Doklad.Pacient.Totoznost.ROBSpecified = True
                    Else
                        ' With no usable value ROB gets a placeholder, but ROBSpecified False
                        ' keeps it out of the serialized request.
                        vysl.Doklad.Pacient.Totoznost.ROB = rob_ztotozneni.ECD
                        vysl.Doklad.Pacient.Totoznost.ROBSpecified = False
                    End If

                    ' The contact address is set only when at least one of street, number, town or
                    ' postal code was present.
                    If ClassFce.Je_Text(celaAdresa) Then vysl.Doklad.Pacient.KontaktniAdresa = celaAdresa

                    ' All slashes are removed for both the request and the PDF; for example
                    ' "123456/7890" becomes "1234567890".
                    If ClassFce.Je_Text(.Cp) Then
                        vysl.Doklad.Pacient.CP = .Cp.Replace("/", "")
                        ClassPdfPruv.RecEReceptXmlPdfPruv.Rc = .Cp.Replace("/", "")
                    End If
                    If ClassFce.Je_Text(.Zp) Then

                        vysl.Doklad.Pacient.ZP = .Zp
                        ClassPdfPruv.RecEReceptXmlPdfPruv.ZdrPoj = .Zp
                    End If

                    If ClassFce.Je_Text(.Telefon) Then
                        vysl.Doklad.Pacient.Telefon = .Telefon
                        ClassPdfPruv.RecEReceptXmlPdfPruv.TelPac = .Telefon
                    End If
                    If ClassFce.Je_Text(.Email) Then
                        vysl.Doklad.Pacient.Email = .Email
                        ClassPdfPruv.RecEReceptXmlPdfPruv.EmailPac = .Email
                    End If
                    ' The match is trimmed and case-insensitive. "SMS" or "SMS1" selects SMS, "1"
                    ' or "3" selects EMAIL, and any other text leaves NotifikaceSpecified unset so
                    ' no notification is sent.
                    If ClassFce.Je_Text(.Notifikace) Then
                        If Trim(.Notifikace).ToUpper = "SMS" Or Trim(.Notifikace).ToUpper = "SMS1" Then
                            vysl.Doklad.Pacient.Notifikace = notifikace.SMS
                            vysl.Doklad.Pacient.NotifikaceSpecified = True
                        ElseIf Trim(.Notifikace).ToUpper = "1" Or Trim(.Notifikace).ToUpper = "3" Then
                            vysl.Doklad.Pacient.Notifikace = notifikace.EMAIL
                            vysl.Doklad.Pacient.NotifikaceSpecified = True
                        End If
                    End If
                    If ClassFce.Je_Text(.Veznice) Then vysl.Doklad.Pacient.Veznice = .Veznice
                    ' The weight text is assigned to the request field directly and relies on
                    ' implicit conversion; a value that does not convert throws into the Catch.
                    If ClassFce.Je_Text(.Hmotnost) Then
                        vysl.Doklad.Pacient.Hmotnost = .Hmotnost
                        vysl.Doklad.Pacient.HmotnostSpecified = True
                    End If
                    ' Only trimmed "M" or "F", case-insensitive, changes the value; see the
                    ' earlier note on PohlaviSpecified.
                    If ClassFce.Je_Text(.Pohlavi) Then
                        If Trim(.Pohlavi).ToUpper = "M" Then
                            vysl.Doklad.Pacient.Pohlavi = pohlavi.M
                            vysl.Doklad.Pacient.PohlaviSpecified = True
                        ElseIf Trim(.Pohlavi).ToUpper = "F" Then
                            vysl.Doklad.Pacient.Pohlavi = pohlavi.F
                            vysl.Doklad.Pacient.PohlaviSpecified = True
                        End If
                    End If
                End With

                '-----------Predepisujici-----------------------------------------------------------------------------------

                vysl.Doklad.Predepisujici = New ulozeni_predepisujici_type()

                ' Each prescriber field is copied only when present; only the phone also goes to
                ' the PDF record.
                With .Predepisujici
                    If ClassFce.Je_Text(.IdLekar) Then vysl.Doklad.Predepisujici.Lekar = .IdLekar
                    If ClassFce.Je_Text(.Oddeleni) Then vysl.Doklad.Predepisujici.Oddeleni = .Oddeleni
                    If ClassFce.Je_Text(.Icz) Then vysl.Doklad.Predepisujici.ICZ = .Icz
                    If ClassFce.Je_Text(.Icp) Then vysl.Doklad.Predepisujici.ICP = .Icp
                    If ClassFce.Je_Text(.Pzs) Then vysl.Doklad.Predepisujici.PZS = .Pzs
                    If ClassFce.Je_Text(.Telefon) Then
                        vysl.Doklad.Predepisujici.Telefon = .Telefon
                        ClassPdfPruv.RecEReceptXmlPdfPruv.Telef = .Telefon
                    End If
                    If ClassFce.Je_Text(.Email) Then vysl.Doklad.Predepisujici.Email = .Email
                    If ClassFce.Je_Text(.Odbornost) Then vysl.Doklad.Predepisujici.Odbornost = .Odbornost
                    If ClassFce.Je_Text(.Kraj) Then vysl.Doklad.Predepisujici.KrajKod = .Kraj
                    ' The SMS doctor line is built from the ICP already stored on the request by
                    ' the Icp line above, so that assignment must stay first. If Icp was empty,
                    ' Prevod_ICP_na_Pismena receives the unset ICP.
                    If ClassFce.Je_Text(.Podpis) Then
                        ClassPdfPruv.RecEReceptXmlPdfPruv.Lekar = .Podpis
                        ClassSendSms.RecEReceptSms.Lekar = ClassFce.Prevod_ICP_na_Pismena(vysl.Doklad.Predepisujici.ICP) & " " & .Podpis
                    End If
                End With

                '-----------Doporucujici-----------------------------------------------------------------------------------

                With .Doporucujici
                    ' The whole recommending-physician block is created only when a surname
                    ' exists; without one Doporucujici stays Nothing and its other source fields
                    ' are ignored.
                    If ClassFce.Je_Text(.Prijmeni) Then
                        vysl.Doklad.Doporucujici = New ulozeni_doporucujici_type()
                        vysl.Doklad.Doporucujici.Jmeno = New jmeno_osoby_type()
                        vysl.Doklad.Doporucujici.PZS = New doporucujici_poskytovatel_type()

                        vysl.Doklad.Doporucujici.Jmeno.Prijmeni = .Prijmeni
                        If ClassFce.Je_Text(.Jmena) Then vysl.Doklad.Doporucujici.Jmeno.Jmena = .Jmena
                        If ClassFce.Je_Text(.Nazev) Then vysl.Doklad.Doporucujici.PZS.Nazev = .Nazev
                        If ClassFce.Je_Text(.Icz) Then vysl.Doklad.Doporucujici.PZS.ICZ = .Icz
                        If ClassFce.Je_Text(.Icp) Then vysl.Doklad.Doporucujici.PZS.ICP = .Icp
                        If ClassFce.Je_Text(.Ic) Then vysl.Doklad.Doporucujici.PZS.IC = .Ic
                        If ClassFce.Je_Text(.Dic) Then vysl.Doklad.Doporucujici.PZS.DIC = .Dic
                        If ClassFce.Je_Text(.Telefon) Then vysl.Doklad.Doporucujici.PZS.Telefon = .Telefon
                        If ClassFce.Je_Text(.Odbornost) Then vysl.Doklad.Doporucujici.Odbornost = .Odbornost
                    End If
                End With

                ' The item array is sized from PocLeku; for example "2" gives indices 0 and 1. The
                ' source Plp collection must hold at least that many entries, or indexing throws
                ' into the Catch.
                If ClassFce.MyCInt(_lokeRecept.PocLeku) > 0 Then
                    ReDim vysl.Doklad.PLP(ClassFce.MyCInt(_lokeRecept.PocLeku) - 1)

                    For pocetZlk = 0 To ClassFce.MyCInt(_lokeRecept.PocLeku) - 1
                        vysl.Doklad.PLP(pocetZlk) = New ulozeni_predepsany_lp_erp_type()
                        With .Plp(pocetZlk)
                            ' Only the first two items feed the PDF fields with suffixes 1 and 2;
                            ' items from index 2 on go into the request only.
                            Select Case pocetZlk
                                Case 0
                                    ' VB Or evaluates both sides, and comparing a Nothing string
                                    ' to "0" with = treats it as empty, so this test does not
                                    ' throw. Missing or "0" gives False, any other text True, and
                                    ' the value is always marked Specified.
                                    If Not ClassFce.Je_Text(.Nezamenovat) Or .Nezamenovat = "0" Then
                                        ClassPdfPruv.RecEReceptXmlPdfPruv.Nezam1 = "0"
                                        vysl.Doklad.PLP(pocetZlk).Nezamenovat = False
                                        vysl.Doklad.PLP(pocetZlk).NezamenovatSpecified = True
                                    Else
                                        ClassPdfPruv.RecEReceptXmlPdfPruv.Nezam1 = "1"
                                        vysl.Doklad.PLP(pocetZlk).Nezamenovat = True
                                        vysl.Doklad.PLP(pocetZlk).NezamenovatSpecified = True
                                    End If

                                Case 1
                                    ' The second item follows the same rule as the first, writing
                                    ' to the Nezam2 PDF field.
                                    If Not ClassFce.Je_Text(.Nezamenovat) Or .Nezamenovat = "0" Then
                                        ClassPdfPruv.RecEReceptXmlPdfPruv.Nezam2 = "0"
                                        vysl.Doklad.PLP(pocetZlk).Nezamenovat = False
                                        vysl.Doklad.PLP(pocetZlk).NezamenovatSpecified = True
                                    Else
                                        ClassPdfPruv.RecEReceptXmlPdfPruv.Nezam2 = "1"
                                        vysl.Doklad.PLP(pocetZlk).Nezamenovat = True
                                        vysl.Doklad.PLP(pocetZlk).NezamenovatSpecified = True
                                    End If
                            End Select

                            ' The insurer request number is copied only when present.
                            If ClassFce.Je_Text(.ZadankaZp) Then
                                vysl.Doklad.PLP(pocetZlk).ZadankaZP = .ZadankaZp
                            End If

                            ' Codes 0 to 5 map onto the six uhrada values. Empty text or any other
                            ' number leaves Uhrada at its default, and no Specified flag is set
                            ' here.
                            uhr = .Uhrada
                            If ClassFce.Je_Text(uhr) Then
                                If ClassFce.MyCInt(uhr) = 0 Then
                                    vysl.Doklad.PLP(pocetZlk).Uhrada = uhrada.PACIENT
                                ElseIf ClassFce.MyCInt(uhr) = 1 Then
                                    vysl.Doklad.PLP(pocetZlk).Uhrada = uhrada.ZAKLADNI
                                ElseIf ClassFce.MyCInt(uhr) = 2 Then
                                    vysl.Doklad.PLP(pocetZlk).Uhrada = uhrada.ZVYSENA
                                ElseIf ClassFce.MyCInt(uhr) = 3 Then
                                    vysl.Doklad.PLP(pocetZlk).Uhrada = uhrada.PACIENT_ZAM
                                ElseIf ClassFce.MyCInt(uhr) = 4 Then
                                    vysl.Doklad.PLP(pocetZlk).Uhrada = uhrada.ZAKLADNI_ZAM
                                ElseIf ClassFce.MyCInt(uhr) = 5 Then
                                    vysl.Doklad.PLP(pocetZlk).Uhrada = uhrada.ZVYSENA_ZAM
                                End If
                            End If

                            ' The PDF record gets the raw Uhrada text for the first two items, not
                            ' the mapped enum.
                            Select Case pocetZlk
                                Case 0
                                    ClassPdfPruv.RecEReceptXmlPdfPruv.Uhr1 = .Uhrada
                                Case 1
                                    ClassPdfPruv.RecEReceptXmlPdfPruv.Uhr2 = .Uhrada
                            End Select

                            ' Quantity and instructions go to the PDF even when empty, which
                            ' overwrites any earlier values there.
                            Select Case pocetZlk
                                Case 0
                                    ClassPdfPruv.RecEReceptXmlPdfPruv.Mno1 = .Mnozstvi
                                    ClassPdfPruv.RecEReceptXmlPdfPruv.Dav1 = .Navod
                                Case 1
                                    ClassPdfPruv.RecEReceptXmlPdfPruv.Mno2 = .Mnozstvi
                                    ClassPdfPruv.RecEReceptXmlPdfPruv.Dav2 = .Navod
                            End Select

                            ' In the request, quantity, instructions and diagnoses are set only
                            ' when present.
                            If ClassFce.Je_Text(.Mnozstvi) Then vysl.Doklad.PLP(pocetZlk).Mnozstvi = .Mnozstvi
                            If ClassFce.Je_Text(.Navod) Then vysl.Doklad.PLP(pocetZlk).Navod = .Navod
                            If ClassFce.Je_Text(.Diagnoza) Then vysl.Doklad.PLP(pocetZlk).Diagnoza = .Diagnoza
                            If ClassFce.Je_Text(.PridruzenaDiagnoza) Then vysl.Doklad.PLP(pocetZlk).PridruzenaDiagnoza = .PridruzenaDiagnoza

                            ' TypRcp selects which single product variant is filled for every
                            ' item: 0 HVLPReg, 1 IPLP, 2 INN, 3 HVLPNereg. Any other value fills
                            ' none, and the item has no product description.
                            If ClassFce.MyCInt(_lokeRecept.TypRcp) = 0 Then
                                vysl.Doklad.PLP(pocetZlk).HVLPReg = New hvlp_type()
                                With .HvlpReg
                                    If ClassFce.Je_Text(.Kod) Then vysl.Doklad.PLP(pocetZlk).HVLPReg.Kod = .Kod
                                    If ClassFce.Je_Text(.Atc) Then vysl.Doklad.PLP(pocetZlk).HVLPReg.ATC = .Atc
                                    If ClassFce.Je_Text(.Nazev) Then vysl.Doklad.PLP(pocetZlk).HVLPReg.Nazev = .Nazev
                                    If ClassFce.Je_Text(.Forma) Then vysl.Doklad.PLP(pocetZlk).HVLPReg.Forma = .Forma
                                    If ClassFce.Je_Text(.Sila) Then vysl.Doklad.PLP(pocetZlk).HVLPReg.Sila = .Sila
                                    If ClassFce.Je_Text(.CestaPodani) Then vysl.Doklad.PLP(pocetZlk).HVLPReg.CestaPodani = .CestaPodani
                                    If ClassFce.Je_Text(.Baleni) Then vysl.Doklad.PLP(pocetZlk).HVLPReg.Baleni = .Baleni

                                    Select Case pocetZlk
                                        Case 0
                                            ' The PDF gets one combined text from DejCelyLek built
                                            ' from name, strength, form, package and route, while
                                            ' the request keeps these as separate fields.
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek1 = DejCelyLek(.Nazev, .Sila, .Forma, .Baleni, .CestaPodani)
                                        Case 1
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek2 = DejCelyLek(.Nazev, .Sila, .Forma, .Baleni, .CestaPodani)

                                    End Select

                                End With

                            ElseIf ClassFce.MyCInt(_lokeRecept.TypRcp) = 1 Then
                                ' The IPLP variant sends a name, preparation procedure and route
                                ' plus a list of components; for the PDF, the name and procedure
                                ' go into separate fields.
                                vysl.Doklad.PLP(pocetZlk).IPLP = New iplp_predpis_type()
                                With .Iplp
                                    If ClassFce.Je_Text(.PostupPripravy) Then vysl.Doklad.PLP(pocetZlk).IPLP.PostupPripravy = .PostupPripravy
                                    If ClassFce.Je_Text(.Nazev) Then vysl.Doklad.PLP(pocetZlk).IPLP.Nazev = .Nazev
                                    If ClassFce.Je_Text(.CestaPodani) Then vysl.Doklad.PLP(pocetZlk).IPLP.CestaPodani = .CestaPodani

                                    Select Case pocetZlk
                                        Case 0
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek1 = .Nazev
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Slozeni1 = .PostupPripravy
                                        Case 1
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek2 = .Nazev
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Slozeni2 = .PostupPripravy
                                    End Select

                                    ' PocSlozekIplp is a single count on _lokeRecept and is reused
                                    ' for every item, so each IPLP item gets that many components.
                                    ' Each item's Slozka collection must hold at least that many
                                    ' entries.
                                    If ClassFce.MyCInt(_lokeRecept.PocSlozekIplp) > 0 Then
                                        ReDim vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(ClassFce.MyCInt(_lokeRecept.PocSlozekIplp) - 1)
                                        For pocetSlozek = 0 To ClassFce.MyCInt(_lokeRecept.PocSlozekIplp) - 1
                                            vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(pocetSlozek) = New slozka_iplp_predpis_type()
                                            With .Slozka(pocetSlozek)
                                                If ClassFce.Je_Text(.Mnozstvi) Then vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(pocetSlozek).Mnozstvi = .Mnozstvi
                                                If ClassFce.Je_Text(.Jednotka) Then
                                                    ' The unit matches case-insensitively: "G" maps to g
                                                    ' and "KS" to ks, while other text leaves Jednotka
                                                    ' unset.
                                                    If .Jednotka.ToUpper = "G" Then
                                                        vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(pocetSlozek).Jednotka = jednotka.g
                                                    ElseIf .Jednotka.ToUpper = "KS" Then
                                                        vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(pocetSlozek).Jednotka = jednotka.ks
                                                    End If
                                                End If
                                                If ClassFce.Je_Text(.Nazev) Then vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(pocetSlozek).Nazev = .Nazev
                                                If ClassFce.Je_Text(.Surovina) Then vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(pocetSlozek).Surovina = .Surovina
                                                ' At component level HvlpReg is copied as plain
                                                ' text, unlike the item-level HVLPReg object.
                                                If ClassFce.Je_Text(.HvlpReg) Then vysl.Doklad.PLP(pocetZlk).IPLP.Slozka(pocetSlozek).HVLPReg = .HvlpReg

                                            End With
                                        Next pocetSlozek
                                    End If
                                End With

                            ElseIf ClassFce.MyCInt(_lokeRecept.TypRcp) = 2 Then
                                ' The INN variant carries the same descriptive fields as HVLP
                                ' except code and ATC, and the PDF text is built the same way.
                                vysl.Doklad.PLP(pocetZlk).INN = New inn_predpis_type()
                                With .Inn
                                    If ClassFce.Je_Text(.Nazev) Then vysl.Doklad.PLP(pocetZlk).INN.Nazev = .Nazev
                                    If ClassFce.Je_Text(.Forma) Then vysl.Doklad.PLP(pocetZlk).INN.Forma = .Forma
                                    If ClassFce.Je_Text(.Sila) Then vysl.Doklad.PLP(pocetZlk).INN.Sila = .Sila
                                    If ClassFce.Je_Text(.CestaPodani) Then vysl.Doklad.PLP(pocetZlk).INN.CestaPodani = .CestaPodani
                                    If ClassFce.Je_Text(.Baleni) Then vysl.Doklad.PLP(pocetZlk).INN.Baleni = .Baleni

                                    Select Case pocetZlk
                                        Case 0
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek1 = DejCelyLek(.Nazev, .Sila, .Forma, .Baleni, .CestaPodani)
                                        Case 1
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek2 = DejCelyLek(.Nazev, .Sila, .Forma, .Baleni, .CestaPodani)
                                    End Select
                                End With

                            ElseIf ClassFce.MyCInt(_lokeRecept.TypRcp) = 3 Then
                                ' HVLPNereg uses the same hvlp_type and field mapping as HVLPReg,
                                ' only stored in a different member.
                                vysl.Doklad.PLP(pocetZlk).HVLPNereg = New hvlp_type
                                With .HvlpNereg
                                    If ClassFce.Je_Text(.Kod) Then vysl.Doklad.PLP(pocetZlk).HVLPNereg.Kod = .Kod
                                    If ClassFce.Je_Text(.Atc) Then vysl.Doklad.PLP(pocetZlk).HVLPNereg.ATC = .Atc
                                    If ClassFce.Je_Text(.Nazev) Then vysl.Doklad.PLP(pocetZlk).HVLPNereg.Nazev = .Nazev
                                    If ClassFce.Je_Text(.Forma) Then vysl.Doklad.PLP(pocetZlk).HVLPNereg.Forma = .Forma
                                    If ClassFce.Je_Text(.Sila) Then vysl.Doklad.PLP(pocetZlk).HVLPNereg.Sila = .Sila
                                    If ClassFce.Je_Text(.CestaPodani) Then vysl.Doklad.PLP(pocetZlk).HVLPNereg.CestaPodani = .CestaPodani
                                    If ClassFce.Je_Text(.Baleni) Then vysl.Doklad.PLP(pocetZlk).HVLPNereg.Baleni = .Baleni

                                    Select Case pocetZlk
                                        Case 0
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek1 = DejCelyLek(.Nazev, .Sila, .Forma, .Baleni, .CestaPodani)
                                        Case 1
                                            ClassPdfPruv.RecEReceptXmlPdfPruv.Lek2 = DejCelyLek(.Nazev, .Sila, .Forma, .Baleni, .CestaPodani)
                                    End Select
                                End With
                            End If
                            ' The source identifier applies to every item whatever TypRcp is.
                            If ClassFce.Je_Text(.IdLpZdroj) Then vysl.Doklad.PLP(pocetZlk).ID_LP_Zdroj = .IdLpZdroj
                        End With

                    Next pocetZlk
                End If

                If ClassFce.Je_Text(.Pozn) Then vysl.Doklad.Pozn = .Pozn

                ' For the request, 0 maps to PRISTI_NAVSTEVA and 1 to BEZODKLADNE; any other
                ' number leaves UpozornitLekareSpecified unset so the element is omitted.
                uhr = .UpozornitLekare
                If ClassFce.Je_Text(uhr) Then
                    If ClassFce.MyCInt(uhr) = 0 Then
                        vysl.Doklad.UpozornitLekare = upozornit_lekare.PRISTI_NAVSTEVA
                        vysl.Doklad.UpozornitLekareSpecified = True
                    ElseIf ClassFce.MyCInt(uhr) = 1 Then
                        vysl.Doklad.UpozornitLekare = upozornit_lekare.BEZODKLADNE
                        vysl.Doklad.UpozornitLekareSpecified = True
                    End If
                End If


                ' Codes 0 to 7 map onto the state enum; empty text or any other number falls back
                ' to PREDEPSANY, so Stav is always set.
                uhr = .Stav
                If ClassFce.Je_Text(uhr) Then
                    If ClassFce.MyCInt(uhr) = 0 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.KE_SCHVALENI
                    ElseIf ClassFce.MyCInt(uhr) = 1 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.ZAMITNUTY
                    ElseIf ClassFce.MyCInt(uhr) = 2 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.PREDEPSANY
                    ElseIf ClassFce.MyCInt(uhr) = 3 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.PRIPRAVOVANY
                    ElseIf ClassFce.MyCInt(uhr) = 4 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.CASTECNE_VYDANY
                    ElseIf ClassFce.MyCInt(uhr) = 5 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.PLNE_VYDANY
                    ElseIf ClassFce.MyCInt(uhr) = 6 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.NEDOKONCENY_VYDEJ
                    ElseIf ClassFce.MyCInt(uhr) = 7 Then
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.UZAVRENY
                    Else
                        vysl.Doklad.Stav = stav_elektronickeho_receptu.PREDEPSANY
                    End If
                Else
                    vysl.Doklad.Stav = stav_elektronickeho_receptu.PREDEPSANY
                End If

                ' Codes 0 to 3 select the insurance type and everything else, including empty,
                ' becomes VEREJNE; the value is always marked Specified.
                uhr = .DruhPojisteni
                If ClassFce.Je_Text(uhr) Then

                    If ClassFce.MyCInt(uhr) = 0 Then
                        vysl.Doklad.DruhPojisteni = druh_pojisteni.VEREJNE
                        vysl.Doklad.DruhPojisteniSpecified = True
                    ElseIf ClassFce.MyCInt(uhr) = 1 Then
                        vysl.Doklad.DruhPojisteni = druh_pojisteni.SMLUVNI_PRIPOJISTENI
                        vysl.Doklad.DruhPojisteniSpecified = True
                    ElseIf ClassFce.MyCInt(uhr) = 2 Then
                        vysl.Doklad.DruhPojisteni = druh_pojisteni.CESTOVNI_PRIPOJISTENI
                        vysl.Doklad.DruhPojisteniSpecified = True
                    ElseIf ClassFce.MyCInt(uhr) = 3 Then
                        vysl.Doklad.DruhPojisteni = druh_pojisteni.POJISTENI_EU
                        vysl.Doklad.DruhPojisteniSpecified = True
                    Else
                        vysl.Doklad.DruhPojisteni = druh_pojisteni.VEREJNE
                        vysl.Doklad.DruhPojisteniSpecified = True
                    End If
                Else
                    vysl.Doklad.DruhPojisteni = druh_pojisteni.VEREJNE
                    vysl.Doklad.DruhPojisteniSpecified = True
                End If

                ' The same rule as Nezamenovat: missing or "0" gives False, any other text True,
                ' and it is always marked Specified.
                If Not ClassFce.Je_Text(.ModryPruh) Or .ModryPruh = "0" Then
                    vysl.Doklad.ModryPruh = False
                    vysl.Doklad.ModryPruhSpecified = True
                Else
                    vysl.Doklad.ModryPruh = True
                    vysl.Doklad.ModryPruhSpecified = True
                End If

            End With

            '-----------Zprava-----------------------------------------------------------------------------------

            vysl.Zprava = New zprava_dotaz_type()

            ' The message envelope is copied without Je_Text checks, so empty source values pass
            ' through as they are.
            With _lokeRecept.Zprava
                vysl.Zprava.ID_Zpravy = .IdZpravy
                vysl.Zprava.Verze = .Verze
                ' The send time is the local current time in the round-trip "o" format, which
                ' includes fractional seconds and the UTC offset.
                vysl.Zprava.Odeslano = Now.ToString("o")
                vysl.Zprava.SW_Klienta = .SwKlienta
            End With

            ' Reached only when every step above succeeded.
            vystup = vysl

        Catch ex As Exception
            ' Any failure, such as a bad date, a bad implicit conversion or an index beyond the
            ' source collections, ends here. The error is logged, the message is written under
            ' this function's name, and Nothing is returned.
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_ZalozeniPredpisuDotaz")
            vystup = Nothing

        End Try

        Return vystup

    End Function

#End Region


End Class
End Namespace
