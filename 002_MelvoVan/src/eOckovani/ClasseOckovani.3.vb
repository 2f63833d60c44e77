' Builds the request for creating a vaccination record through the CUZOService proxy types, using
' the caller's input record, patient data and access data. The method fills a nested tree in
' order: patient identity and contacts, then the vaccine and its single dose, then the vaccinating
' clinician, then the message header. Optional enum, date and numeric values are set together with
' their matching Specified flag, so each one counts as present only when a usable value exists. On
' any exception the method logs the error, writes it through Zapis_Chyby_do_Answer_TMP and returns
' Nothing, so callers must check for Nothing before sending.
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce

Namespace eOckovani
    Partial Public Class ClasseOckovani

        ''' <summary>
        ''' Returns a fully populated request, or Nothing on failure. The parameters are ByRef, and
        ''' pristupoveUdaje is changed in place: its Telefon has its spaces removed, and the caller
        ''' sees that change after the call.
        ''' </summary>
        Private Shared Function Fill_ZalozeniOckovaniDotaz(ByRef zalozitZaznamOckovaniVstup As TypZalozitZaznamOckovaniVstup, ByRef pacient As TypPacientEOckovani, ByRef pristupoveUdaje As TypPristupoveUdaje) As CUZOService.zalozeni_ockovani_dotaz_type
            Try
                Dim dotaz As CUZOService.zalozeni_ockovani_dotaz_type = New CUZOService.zalozeni_ockovani_dotaz_type
                dotaz.Doklad = New CUZOService.zalozeni_ockovani_doklad_dotaz_type
                With dotaz.Doklad
                    .Pacient = New CUZOService.ulozeni_pacient_type
                    With .Pacient
                        .Totoznost = New CUZOService.totoznost_type
                        With .Totoznost
                            .Jmeno = New CUZOService.jmeno_osoby_type
                            With .Jmeno
                                ' Given and family names are sent in upper case. For example,
                                ' "Jan" and "Novak" become "JAN" and "NOVAK".
                                .Jmena = UCase(pacient.Jme)
                                .Prijmeni = UCase(pacient.Pri)
                            End With
                            .Adresa = New CUZOService.adresa_type
                            With .Adresa
                                .CisloPopisne = pacient.CisPop
                                .NazevObce = pacient.Mis
                                .NazevUlice = pacient.Uli
                                .PSC = pacient.Psc
                            End With
                            .DatumNarozeni = pacient.Dna
                            .DatumNarozeniSpecified = True
                            ' The identification mode depends on whether a document number was
                            ' supplied. With a number, ROB is ECD and the document number and type
                            ' are sent. Without one, ROB is JPDN and no document fields are set.
                            ' Either way ROBSpecified is True.
                            If Je_Text(zalozitZaznamOckovaniVstup.CisloDokladu) Then
                                .CisloDokladu = zalozitZaznamOckovaniVstup.CisloDokladu
                                .DruhDokladu = zalozitZaznamOckovaniVstup.DruhDokladu
                                .ROB = CUZOService.rob_ztotozneni.ECD
                                .ROBSpecified = True
                            Else
                                .ROB = CUZOService.rob_ztotozneni.JPDN
                                .ROBSpecified = True
                            End If
                        End With
                        ' Only the exact codes "M" and "Z" map to a gender, with "Z" mapping to F.
                        ' Any other or empty value leaves Pohlavi unflagged, so no gender is sent.
                        If Je_Text(pacient.Poh) Then
                            If pacient.Poh = "M" Then
                                .Pohlavi = CUZOService.pohlavi.M
                                .PohlaviSpecified = True
                            ElseIf pacient.Poh = "Z" Then
                                .Pohlavi = CUZOService.pohlavi.F
                                .PohlaviSpecified = True
                            Else
                                .PohlaviSpecified = False
                            End If
                        Else
                            .PohlaviSpecified = False
                        End If
                        ' Slashes are stripped from Rc before it goes into CP. For example,
                        ' "123456/7890" becomes "1234567890".
                        .CP = Replace(pacient.Rc, "/", "")
                        ' E-mail notification is requested only when an e-mail address exists.
                        ' Without one, the notification flag stays False.
                        If Je_Text(pacient.Email) Then
                            .Email = pacient.Email
                            .Notifikace = CUZOService.notifikace.EMAIL
                            .NotifikaceSpecified = True
                        Else
                            .NotifikaceSpecified = False
                        End If
                        If (Je_Text(zalozitZaznamOckovaniVstup.OckovaciPrukaz)) Then .OckovaciPrukaz = zalozitZaznamOckovaniVstup.OckovaciPrukaz
                        ' Spaces are removed from the mobile number. For example, "777 123 456"
                        ' becomes "777123456".
                        If Je_Text(pacient.TelM) Then .Telefon = Replace(pacient.TelM, " ", "")
                        If Je_Text(pacient.Poj) Then .ZP = pacient.Poj
                    End With
                    .Kod = zalozitZaznamOckovaniVstup.Kod
                    If Je_Text(zalozitZaznamOckovaniVstup.Nazev) Then .Nazev = zalozitZaznamOckovaniVstup.Nazev
                    .Mnozstvi = zalozitZaznamOckovaniVstup.Mnozstvi
                    .MnozstviSpecified = True
                    .MJ = zalozitZaznamOckovaniVstup.Mj
                    ' ReDim with an upper bound of 1 creates two slots, indices 0 and 1. Only slot
                    ' 0 is filled below.
                    ReDim .Davka(1)
                    .Davka(0) = New CUZOService.ockovani_davka_doklad_type
                    With .Davka(0)
                        .Onemocneni = zalozitZaznamOckovaniVstup.Onemocneni
                        .PoradiDavky = zalozitZaznamOckovaniVstup.PoradiDavky
                        ' Each next-dose date is formatted as dd.MM.yyyy and checked with
                        ' Platne_Datum. The date is flagged as present only when that check
                        ' accepts it. Otherwise the Specified flag stays False and the date is not
                        ' sent.
                        If Platne_Datum(zalozitZaznamOckovaniVstup.DatumPristiDavkyOd.ToString("dd.MM.yyyy")) Then
                            .DatumPristiDavkyOd = zalozitZaznamOckovaniVstup.DatumPristiDavkyOd
                            .DatumPristiDavkyOdSpecified = True
                        Else
                            .DatumPristiDavkyOdSpecified = False
                        End If
                        If Platne_Datum(zalozitZaznamOckovaniVstup.DatumPristiDavkyDo.ToString("dd.MM.yyyy")) Then
                            .DatumPristiDavkyDo = zalozitZaznamOckovaniVstup.DatumPristiDavkyDo
                            .DatumPristiDavkyDoSpecified = True
                        Else
                            .DatumPristiDavkyDoSpecified = False
                        End If
                    End With
                    ' The payment value is matched without regard to case through UCase. For
                    ' example, "stat" maps to STAT. Unknown text is treated the same as empty
                    ' text: UhradaSpecified is False.
                    If Je_Text(zalozitZaznamOckovaniVstup.Uhrada) Then
                        Select Case UCase(zalozitZaznamOckovaniVstup.Uhrada)
                            Case "PACIENT"
                                .Uhrada = CUZOService.uhrada_type.PACIENT
                                .UhradaSpecified = True
                            Case "ZAKLADNI"
                                .Uhrada = CUZOService.uhrada_type.ZAKLADNI
                                .UhradaSpecified = True
                            Case "STAT"
                                .Uhrada = CUZOService.uhrada_type.STAT
                                .UhradaSpecified = True
                            Case Else
                                .UhradaSpecified = False
                        End Select
                    Else
                        .UhradaSpecified = False
                    End If
                    ' The clinician block comes mostly from the access data; only ICP comes from
                    ' the input record. ICZ is set only when present.
                    .Ockujici = New CUZOService.ulozeni_ockujici_type
                    With .Ockujici
                        .Uzivatel = pristupoveUdaje.IdLekar
                        If Je_Text(pristupoveUdaje.Icz) Then .ICZ = pristupoveUdaje.Icz
                        .ICP = zalozitZaznamOckovaniVstup.Icp
                        .PZS = pristupoveUdaje.Pzs
                        ' This step writes the space-stripped phone back into pristupoveUdaje
                        ' before copying it.
                        pristupoveUdaje.Telefon = Replace(pristupoveUdaje.Telefon, " ", "")
                        .Telefon = pristupoveUdaje.Telefon
                        .Email = pristupoveUdaje.Email
                        .Odbornost = pristupoveUdaje.Odbornost
                        .Oddeleni = pristupoveUdaje.Oddeleni
                    End With
                    .DatumAplikace = zalozitZaznamOckovaniVstup.DatumAplikace
                    .Exspirace = zalozitZaznamOckovaniVstup.Exspirace
                    ' The expiration date is always flagged as present, with no validity check.
                    ' The next-dose dates above, by contrast, go through Platne_Datum first.
                    .ExspiraceSpecified = True
                    .Sarze = zalozitZaznamOckovaniVstup.Sarze
                    If Je_Text(zalozitZaznamOckovaniVstup.CestaPodani) Then .CestaPodani = zalozitZaznamOckovaniVstup.CestaPodani
                    ' Only "P" or "S" (any case) set the site of administration. Any other
                    ' non-empty text matches no case, so MistoPodaniSpecified keeps its initial
                    ' value.
                    If Je_Text(zalozitZaznamOckovaniVstup.MistoPodani) Then
                        Select Case UCase(zalozitZaznamOckovaniVstup.MistoPodani)
                            Case "P"
                                .MistoPodani = CUZOService.zalozeni_ockovani_doklad_dotaz_typeMistoPodani.P
                                .MistoPodaniSpecified = True
                            Case "S"
                                .MistoPodani = CUZOService.zalozeni_ockovani_doklad_dotaz_typeMistoPodani.S
                                .MistoPodaniSpecified = True
                        End Select
                    Else
                        .MistoPodaniSpecified = False
                    End If
                    ' Only "L" or "P" set the side. Other non-empty text leaves
                    ' StranaPodaniSpecified at its initial value, as with the site.
                    If Je_Text(zalozitZaznamOckovaniVstup.StranaPodani) Then
                        Select Case UCase(zalozitZaznamOckovaniVstup.StranaPodani)
                            Case "L"
                                .StranaPodani = CUZOService.zalozeni_ockovani_doklad_dotaz_typeStranaPodani.L
                                .StranaPodaniSpecified = True
                            Case "P"
                                .StranaPodani = CUZOService.zalozeni_ockovani_doklad_dotaz_typeStranaPodani.P
                                .StranaPodaniSpecified = True

                        End Select
                    Else
                        .StranaPodaniSpecified = False
                    End If
                    ' Only "H" or "D" set the quadrant. Unrecognized text leaves
                    ' KvadrantPodaniSpecified untouched.
                    If Je_Text(zalozitZaznamOckovaniVstup.KvadrantPodani) Then
                        Select Case UCase(zalozitZaznamOckovaniVstup.KvadrantPodani)
                            Case "H"
                                .KvadrantPodani = CUZOService.zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani.H
                                .KvadrantPodaniSpecified = True
                            Case "D"
                                .KvadrantPodani = CUZOService.zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani.D
                                .KvadrantPodaniSpecified = True
                        End Select
                    Else
                        .KvadrantPodaniSpecified = False
                    End If
                    ' The four recognized classification words are matched after UCase. For
                    ' example, "Dobrovolne" maps to DOBROVOLNE. Any other text leaves the flag
                    ' untouched.
                    If Je_Text(zalozitZaznamOckovaniVstup.CleneniOckovani) Then
                        Select Case UCase(zalozitZaznamOckovaniVstup.CleneniOckovani)
                            Case "PRAVIDELNE"
                                .CleneniOckovani = CUZOService.cleneni_ockovani_type.PRAVIDELNE
                                .CleneniOckovaniSpecified = True
                            Case "ZVLASTNI"
                                .CleneniOckovani = CUZOService.cleneni_ockovani_type.ZVLASTNI
                                .CleneniOckovaniSpecified = True
                            Case "MIMORADNE"
                                .CleneniOckovani = CUZOService.cleneni_ockovani_type.MIMORADNE
                                .CleneniOckovaniSpecified = True
                            Case "DOBROVOLNE"
                                .CleneniOckovani = CUZOService.cleneni_ockovani_type.DOBROVOLNE
                                .CleneniOckovaniSpecified = True
                        End Select
                    Else
                        .CleneniOckovaniSpecified = False
                    End If
                    ' Puvod has no Specified flag here. Only "STANDARDNI" or "RUCNELEKAREM" (any
                    ' case) assign a value; otherwise the field keeps whatever the new object
                    ' holds.
                    If Je_Text(zalozitZaznamOckovaniVstup.Puvod) Then
                        Select Case UCase(zalozitZaznamOckovaniVstup.Puvod)
                            Case "STANDARDNI"
                                .Puvod = CUZOService.zalozeni_ockovani_doklad_dotaz_typePuvod.Standardni
                            Case "RUCNELEKAREM"
                                .Puvod = CUZOService.zalozeni_ockovani_doklad_dotaz_typePuvod.RucneLekarem
                        End Select
                    End If
                    If Je_Text(zalozitZaznamOckovaniVstup.OckovaciSchema) Then
                        .OckovaciSchema = zalozitZaznamOckovaniVstup.OckovaciSchema
                    End If
                    ' The note and the preparation ID are copied only when they contain text.
                    If Je_Text(zalozitZaznamOckovaniVstup.Pozn) Then .Pozn = zalozitZaznamOckovaniVstup.Pozn
                    If Je_Text(zalozitZaznamOckovaniVstup.IdPripravy) Then .ID_Pripravy = zalozitZaznamOckovaniVstup.IdPripravy
                End With
                ' The message header gets a fresh GUID on every call, so two calls with the same
                ' input still produce different message IDs.
                dotaz.Zprava = New CUZOService.zprava_dotaz_type
                With dotaz.Zprava
                    .ID_Zpravy = System.Guid.NewGuid.ToString
                    ' Format "o" writes the local time as a round-trip ISO 8601 string with
                    ' fractional seconds and the UTC offset.
                    .Odeslano = Now.ToString("o")
                    .Verze = pristupoveUdaje.Verze
                    .SW_Klienta = pristupoveUdaje.SwKlienta
                End With
                ' The result is assigned through the function name. The method returns this value
                ' when execution reaches End Function.
                Fill_ZalozeniOckovaniDotaz = dotaz
            Catch ex As Exception
                ' Any failure while building the request is logged here and recorded under this
                ' method's name. The caller then receives Nothing instead of a partly filled
                ' request.
                Logger.Error(ex)
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_ZalozeniOckovaniDotaz")
                Return Nothing
            End Try
        End Function
    End Class

End Namespace
