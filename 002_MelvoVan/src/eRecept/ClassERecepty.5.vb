' Reads and writes a prescription held in the shared _lokeRecept structure as a plain text file
' with one field per line. Vynulovani_eReceptu blanks every field and Nacteni_eReceptu calls it
' before loading, so fields missing from a short file stay empty. Nacteni_eReceptu and
' Zapis_eReceptu_do_TMP use the same line order, and the counts and type read early in the file
' decide how many drug lines follow. Doplneni_PU_do_eReceptu overwrites the certificate,
' prescriber and message fields with fixed values and numbers each drug's IdLpZdroj.
' IsInternetConnection probes a fixed web address, and every method logs exceptions and reports
' them through ClassFce.Zapis_Chyby_do_Answer_TMP instead of throwing.
Imports System.IO
Imports MelvoVan.Common

Namespace eRecept
Partial Public Class ClassERecepty

    ''' <summary>
    ''' Sets every field of _lokeRecept to the empty string rather than Nothing. The loader skips a
    ''' field once the file runs out, so that field keeps this empty value, and the writer then
    ''' emits an empty line for it instead of failing on a null.
    ''' </summary>
    Private Shared Sub Vynulovani_eReceptu()
        Dim Inc1 As Integer
        Dim Inc2 As Integer

        ' The reset also covers IdZpravy, which the text file never holds, so a stale message id
        ' can't survive into the next load.
        With _lokeRecept
            .QCertSn = ""
            .QCertSubj = ""
            .SuklSn = ""
            .SuklSubj = ""
            .CestaCise = ""           ' jen v programu
            .CestaData = ""           ' jen v programu
            .NazevMdb = ""            ' jen v programu
            .TypRcp = ""
            .PocLeku = ""
            .PocSlozekIplp = ""
            With .Doklad
                .DatumVystaveni = ""
                .PlatnostDo = ""
                .Akutni = ""
                .Rodina = ""
                .Preshranicni = ""
                .Opakovani = ""
                With .Pacient
                    .Prijmeni = ""
                    .Jmena = ""
                    .DatumNarozeni = ""
                    .NazevUlice = ""
                    .CisloPopisne = ""
                    .CisloEvidencni = ""
                    .CisloOrientacni = ""
                    .NazevObce = ""
                    .NazevCastiObce = ""
                    .NazevOkresu = ""
                    .Psc = ""
                    .DruhDokladu = ""
                    .CisloDokladu = ""
                    .Rob = ""
                    .Cp = ""
                    .Zp = ""
                    .Telefon = ""
                    .Email = ""
                    .Notifikace = ""
                    .Veznice = ""
                    .Hmotnost = ""
                    .Pohlavi = ""
                End With
                With .Predepisujici
                    .IdLekar = ""
                    .Oddeleni = ""
                    .Icz = ""
                    .Icp = ""
                    .Pzs = ""
                    .Telefon = ""
                    .Email = ""
                    .Odbornost = ""
                    .Kraj = ""
                    .Heslo = ""
                    .Podpis = ""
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
                ' Clears a fixed range of slots, 0 to 10, whatever PocLeku says. This way drug
                ' entries left over from an earlier, longer prescription don't linger beyond the
                ' count of the next one loaded.
                For Inc1 = 0 To 10
                    With .Plp(Inc1)
                        .Mnozstvi = ""
                        .Navod = ""
                        .Diagnoza = ""
                        .PridruzenaDiagnoza = ""
                        .Uhrada = ""
                        With .HvlpReg
                            .Kod = ""
                            .Atc = ""
                            .Nazev = ""
                            .Forma = ""
                            .Sila = ""
                            .CestaPodani = ""
                            .Baleni = ""
                        End With
                        With .HvlpNereg
                            .Kod = ""
                            .Atc = ""
                            .Nazev = ""
                            .Forma = ""
                            .Sila = ""
                            .CestaPodani = ""
                            .Baleni = ""
                        End With
                        With .Iplp
                            .PostupPripravy = ""
                            .Nazev = ""
                            .CestaPodani = ""
                            ' Component slots are cleared over the same fixed 0 to 10 range,
                            ' independent of PocSlozekIplp, for the same reason.
                            For Inc2 = 0 To 10
                                With .Slozka(Inc2)
                                    .Mnozstvi = ""
                                    .Jednotka = ""
                                    .Nazev = ""
                                    .Surovina = ""
                                    .HvlpReg = ""
                                End With
                            Next Inc2
                        End With
                        With .Inn
                            .Nazev = ""
                            .Forma = ""
                            .Sila = ""
                            .CestaPodani = ""
                            .Baleni = ""
                        End With
                        .Nezamenovat = ""
                        .Prekroceni = ""
                        .ZadankaZp = ""
                        .IdLpZdroj = ""
                    End With
                Next Inc1
                .Pozn = ""
                .UpozornitLekare = ""
                .Stav = ""
                .DruhPojisteni = ""
                .ModryPruh = ""
            End With
            With .Zprava
                .IdZpravy = ""
                .Verze = ""
                .SwKlienta = ""
            End With
            .PassWord = "" ' jen v programu
            .SpecifikaceZz = "" ' bez xml sablony
            .AnoPozn = "" ' bez xml sablony
            .AnoSloz = "" ' bez xml sablony
            .AnoPdf = "" ' bez xml sablony
            .AnoQrCode = "" ' bez xml sablony

            .AnoPass = ""
            .OdLeva = ""
            .OdShora = ""

            .RezStr1 = ""
            .RezStr2 = ""
            .RezStr3 = ""
            .RezStr4 = ""
            .RezStr5 = ""

            .RezBool1 = ""
            .RezBool2 = ""
            .RezBool3 = ""

            .RezDate1 = ""
            .RezDate2 = ""
            .RezDate3 = ""

            .RezDouble1 = ""
            .RezDouble2 = ""
            .RezDouble3 = ""
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when the file parses and Kontrola_Naplneni_eReceptu accepts the result.
    ''' Any exception, such as a missing file, an unconvertible date or a bad array index, is logged
    ''' and gives False.
    ''' </summary>
    Private Shared Function Nacteni_eReceptu(inCelaCesta As String) As Boolean
        Dim IncPom As Integer = -1
        Dim Inc2 As Integer

        Try
            ' Resetting first matters because the loader only assigns fields for which a line
            ' exists and for which the type branch applies. Without it, values from a previous
            ' call would mix into this one.
            Vynulovani_eReceptu()
            ' Encoding.Default is also what Zapis_eReceptu_do_TMP writes with, so a file this
            ' program wrote reads back with the same characters. The Using block closes the file
            ' on the early Return and on exceptions.
            Using sr As New StreamReader(inCelaCesta, System.Text.Encoding.Default)

                With _lokeRecept
                    ' StreamReader.Peek returns -1 at end of stream, so each guard stops reading
                    ' once the file ends and leaves the remaining fields at their reset empty
                    ' values. An empty line in the file still counts and yields "".
                    If sr.Peek >= 0 Then .QCertSn = sr.ReadLine()
                    If sr.Peek >= 0 Then .QCertSubj = sr.ReadLine()
                    If sr.Peek >= 0 Then .SuklSn = sr.ReadLine()
                    If sr.Peek >= 0 Then .SuklSubj = sr.ReadLine()
                    If sr.Peek >= 0 Then .CestaCise = sr.ReadLine()
                    If sr.Peek >= 0 Then .CestaData = sr.ReadLine()
                    If sr.Peek >= 0 Then .NazevMdb = sr.ReadLine()
                    ' TypRcp, PocLeku and PocSlozekIplp come before the variable part of the file,
                    ' so the loops and branches below already know how many drug lines to expect
                    ' and which layout they use.
                    If sr.Peek >= 0 Then .TypRcp = sr.ReadLine()
                    If sr.Peek >= 0 Then .PocLeku = sr.ReadLine()
                    If sr.Peek >= 0 Then .PocSlozekIplp = sr.ReadLine()
                    With .Doklad
                        ' Dates are read as raw text here and only normalised after the
                        ' completeness check further down.
                        If sr.Peek >= 0 Then .DatumVystaveni = sr.ReadLine()
                        If sr.Peek >= 0 Then .PlatnostDo = sr.ReadLine()
                        If sr.Peek >= 0 Then .Akutni = sr.ReadLine()
                        If sr.Peek >= 0 Then .Rodina = sr.ReadLine()
                        If sr.Peek >= 0 Then .Preshranicni = sr.ReadLine()
                        If sr.Peek >= 0 Then .Opakovani = sr.ReadLine()
                        With .Pacient
                            If sr.Peek >= 0 Then .Prijmeni = sr.ReadLine()
                            If sr.Peek >= 0 Then .Jmena = sr.ReadLine()
                            If sr.Peek >= 0 Then .DatumNarozeni = sr.ReadLine()
                            If sr.Peek >= 0 Then .NazevUlice = sr.ReadLine()
                            If sr.Peek >= 0 Then .CisloPopisne = sr.ReadLine()
                            If sr.Peek >= 0 Then .CisloEvidencni = sr.ReadLine()
                            If sr.Peek >= 0 Then .CisloOrientacni = sr.ReadLine()
                            If sr.Peek >= 0 Then .NazevObce = sr.ReadLine()
                            If sr.Peek >= 0 Then .NazevCastiObce = sr.ReadLine()
                            If sr.Peek >= 0 Then .NazevOkresu = sr.ReadLine()
                            If sr.Peek >= 0 Then .Psc = sr.ReadLine()
                            If sr.Peek >= 0 Then .DruhDokladu = sr.ReadLine()
                            If sr.Peek >= 0 Then .CisloDokladu = sr.ReadLine()
                            If sr.Peek >= 0 Then .Rob = sr.ReadLine()
                            If sr.Peek >= 0 Then .Cp = sr.ReadLine()
                            If sr.Peek >= 0 Then .Zp = sr.ReadLine()
                            If sr.Peek >= 0 Then .Telefon = sr.ReadLine()
                            If sr.Peek >= 0 Then .Email = sr.ReadLine()
                            If sr.Peek >= 0 Then .Notifikace = sr.ReadLine()
                            If sr.Peek >= 0 Then .Veznice = sr.ReadLine()
                            If sr.Peek >= 0 Then .Hmotnost = sr.ReadLine()
                            If sr.Peek >= 0 Then .Pohlavi = sr.ReadLine()
                        End With
                        With .Predepisujici
                            If sr.Peek >= 0 Then .IdLekar = sr.ReadLine()
                            If sr.Peek >= 0 Then .Oddeleni = sr.ReadLine()
                            If sr.Peek >= 0 Then .Icz = sr.ReadLine()
                            If sr.Peek >= 0 Then .Icp = sr.ReadLine()
                            If sr.Peek >= 0 Then .Pzs = sr.ReadLine()
                            If sr.Peek >= 0 Then .Telefon = sr.ReadLine()
                            If sr.Peek >= 0 Then .Email = sr.ReadLine()
                            If sr.Peek >= 0 Then .Odbornost = sr.ReadLine()
                            If sr.Peek >= 0 Then .Kraj = sr.ReadLine()
                            If sr.Peek >= 0 Then .Heslo = sr.ReadLine()
                            If sr.Peek >= 0 Then .Podpis = sr.ReadLine()
                        End With
                        With .Doporucujici
                            If sr.Peek >= 0 Then .Prijmeni = sr.ReadLine()
                            If sr.Peek >= 0 Then .Jmena = sr.ReadLine()
                            If sr.Peek >= 0 Then .Nazev = sr.ReadLine()
                            If sr.Peek >= 0 Then .Icz = sr.ReadLine()
                            If sr.Peek >= 0 Then .Icp = sr.ReadLine()
                            If sr.Peek >= 0 Then .Ic = sr.ReadLine()
                            If sr.Peek >= 0 Then .Dic = sr.ReadLine()
                            If sr.Peek >= 0 Then .Telefon = sr.ReadLine()
                            If sr.Peek >= 0 Then .Odbornost = sr.ReadLine()
                        End With
                        ' Runs once per drug, using the PocLeku value read a few lines earlier. A
                        ' count of 0 gives For 0 To -1, which runs no iterations. Worked example:
                        ' with PocLeku "2" and TypRcp "0", each drug takes 5 + 7 + 4 = 16 lines,
                        ' so 32 drug lines sit between the recommending-party block and the Pozn
                        ' line.
                        For IncPom = 0 To (ClassFce.MyCInt(_lokeRecept.PocLeku) - 1)
                            With .Plp(IncPom)
                                If sr.Peek >= 0 Then .Mnozstvi = sr.ReadLine()
                                If sr.Peek >= 0 Then .Navod = sr.ReadLine()
                                If sr.Peek >= 0 Then .Diagnoza = sr.ReadLine()
                                If sr.Peek >= 0 Then .PridruzenaDiagnoza = sr.ReadLine()
                                If sr.Peek >= 0 Then .Uhrada = sr.ReadLine()
                                ' TypRcp selects which drug description follows the five common
                                ' lines: 0 is HvlpReg, 1 is Iplp, 2 is Inn and 3 is HvlpNereg. Any
                                ' other value reads no type-specific lines, so only the 5 common
                                ' and 4 trailing lines per drug are consumed.
                                If ClassFce.MyCInt(_lokeRecept.TypRcp) = 0 Then
                                    With .HvlpReg
                                        If sr.Peek >= 0 Then .Kod = sr.ReadLine()
                                        If sr.Peek >= 0 Then .Atc = sr.ReadLine()
                                        If sr.Peek >= 0 Then .Nazev = sr.ReadLine()
                                        If sr.Peek >= 0 Then .Forma = sr.ReadLine()
                                        If sr.Peek >= 0 Then .Sila = sr.ReadLine()
                                        If sr.Peek >= 0 Then .CestaPodani = sr.ReadLine()
                                        If sr.Peek >= 0 Then .Baleni = sr.ReadLine()
                                    End With
                                Else
                                    If ClassFce.MyCInt(_lokeRecept.TypRcp) = 1 Then
                                        With .Iplp
                                            If sr.Peek >= 0 Then .PostupPripravy = sr.ReadLine()
                                            If sr.Peek >= 0 Then .Nazev = sr.ReadLine()
                                            If sr.Peek >= 0 Then .CestaPodani = sr.ReadLine()
                                            ' Every drug uses the same PocSlozekIplp component
                                            ' count. With PocSlozekIplp "3", an Iplp drug takes 5
                                            ' + 3 + 3 × 5 + 4 = 27 lines.
                                            For Inc2 = 0 To (ClassFce.MyCInt(_lokeRecept.PocSlozekIplp) - 1)
                                                With .Slozka(Inc2)
                                                    If sr.Peek >= 0 Then .Mnozstvi = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Jednotka = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Nazev = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Surovina = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .HvlpReg = sr.ReadLine()
                                                End With
                                            Next
                                        End With
                                    Else
                                        If ClassFce.MyCInt(_lokeRecept.TypRcp) = 2 Then
                                            With .Inn
                                                If sr.Peek >= 0 Then .Nazev = sr.ReadLine()
                                                If sr.Peek >= 0 Then .Forma = sr.ReadLine()
                                                If sr.Peek >= 0 Then .Sila = sr.ReadLine()
                                                If sr.Peek >= 0 Then .CestaPodani = sr.ReadLine()
                                                If sr.Peek >= 0 Then .Baleni = sr.ReadLine()
                                            End With
                                        Else
                                            If ClassFce.MyCInt(_lokeRecept.TypRcp) = 3 Then
                                                With .HvlpNereg
                                                    If sr.Peek >= 0 Then .Kod = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Atc = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Nazev = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Forma = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Sila = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .CestaPodani = sr.ReadLine()
                                                    If sr.Peek >= 0 Then .Baleni = sr.ReadLine()
                                                End With
                                            End If
                                        End If
                                    End If
                                End If
                                ' These four lines follow every drug regardless of TypRcp,
                                ' including for types that read no description.
                                If sr.Peek >= 0 Then .Nezamenovat = sr.ReadLine()
                                If sr.Peek >= 0 Then .Prekroceni = sr.ReadLine()
                                If sr.Peek >= 0 Then .ZadankaZp = sr.ReadLine()
                                If sr.Peek >= 0 Then .IdLpZdroj = sr.ReadLine()
                            End With
                        Next
                        ' With no drugs, the file has 10 + 6 + 22 + 11 + 9 header lines, then
                        ' these 5, then 2 message lines and 23 trailing lines, for 88 lines in
                        ' total. Each drug adds its own block before this point.
                        If sr.Peek >= 0 Then .Pozn = sr.ReadLine()
                        If sr.Peek >= 0 Then .UpozornitLekare = sr.ReadLine()
                        If sr.Peek >= 0 Then .Stav = sr.ReadLine()
                        If sr.Peek >= 0 Then .DruhPojisteni = sr.ReadLine()
                        If sr.Peek >= 0 Then .ModryPruh = sr.ReadLine()
                    End With
                    With .Zprava
                        ' IdZpravy has no line in the file; a fresh one is generated after a
                        ' successful check instead.
                        If sr.Peek >= 0 Then .Verze = sr.ReadLine()
                        If sr.Peek >= 0 Then .SwKlienta = sr.ReadLine()
                    End With

                    If sr.Peek >= 0 Then .PassWord = sr.ReadLine()  ' sejmuto z xml sablony
                    If sr.Peek >= 0 Then .SpecifikaceZz = sr.ReadLine()  ' sejmuto z xml sablony
                    If sr.Peek >= 0 Then .AnoPozn = sr.ReadLine()
                    If sr.Peek >= 0 Then .AnoSloz = sr.ReadLine()
                    If sr.Peek >= 0 Then .AnoPdf = sr.ReadLine()   ' sejmuto z xml sablony
                    If sr.Peek >= 0 Then .AnoQrCode = sr.ReadLine()   ' sejmuto z xml sablony
                    If sr.Peek >= 0 Then .AnoPass = sr.ReadLine()
                    If sr.Peek >= 0 Then .OdLeva = sr.ReadLine()
                    If sr.Peek >= 0 Then .OdShora = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezStr1 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezStr2 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezStr3 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezStr4 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezStr5 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezBool1 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezBool2 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezBool3 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezDate1 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezDate2 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezDate3 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezDouble1 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezDouble2 = sr.ReadLine()
                    If sr.Peek >= 0 Then .RezDouble3 = sr.ReadLine()

                    ' The global data paths and the date normalisation below are applied only when
                    ' the loaded record passes Kontrola_Naplneni_eReceptu.
                    If Kontrola_Naplneni_eReceptu() Then
                        ' The global paths are assigned before the dates are converted, so if a
                        ' date then fails to convert, they keep the new values even though the
                        ' function returns False.
                        ClassDekl.GCestaCise = _lokeRecept.CestaCise
                        ClassDekl.GCestaData = _lokeRecept.CestaData

                        ' CDate parses using the current culture and throws on unparseable or
                        ' empty text, which the Catch turns into False. Success rewrites each date
                        ' as a four-digit year, two-digit month and two-digit day joined by
                        ' hyphens.
                        _lokeRecept.Doklad.DatumVystaveni = CDate(_lokeRecept.Doklad.DatumVystaveni).ToString("yyyy-MM-dd")
                        _lokeRecept.Doklad.PlatnostDo = CDate(_lokeRecept.Doklad.PlatnostDo).ToString("yyyy-MM-dd")
                        _lokeRecept.Doklad.Pacient.DatumNarozeni = CDate(_lokeRecept.Doklad.Pacient.DatumNarozeni).ToString("yyyy-MM-dd")

                        ' Each successful load gets a new GUID, so loading the same file twice
                        ' gives two different message ids.
                        .Zprava.IdZpravy = Guid.NewGuid().ToString()

                        Return True
                    End If
                End With

            End Using
            ' Reached when the completeness check fails. The fields already read stay in
            ' _lokeRecept.
            Nacteni_eReceptu = False

        Catch ex As Exception
            ' On failure, _lokeRecept keeps whatever was read before the exception, and it is not
            ' reset again here.
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(Nacteni_eReceptu))
            Nacteni_eReceptu = False
        End Try
    End Function

    ''' <summary>
    ''' Writes _lokeRecept as eRecept.tmp in the temp folder, in exactly the line order
    ''' Nacteni_eReceptu expects, so the two must be changed together.
    ''' </summary>
    Private Shared Function Zapis_eReceptu_do_TMP() As Boolean
        Dim IncPom As Integer

        Try
            ' The folder and file name are joined by plain concatenation, so ClassDekl.GCestaTemp
            ' must already end with a path separator. Passing False for append replaces any
            ' earlier eRecept.tmp.
            Using sw As New StreamWriter(ClassDekl.GCestaTemp & "eRecept.tmp", False, System.Text.Encoding.Default)

                With _lokeRecept
                    sw.WriteLine(.QCertSn)
                    sw.WriteLine(.QCertSubj)
                    sw.WriteLine(.SuklSn)
                    sw.WriteLine(.SuklSubj)
                    sw.WriteLine(.CestaCise)
                    sw.WriteLine(.CestaData)
                    sw.WriteLine(.NazevMdb)
                    sw.WriteLine(.TypRcp)
                    sw.WriteLine(.PocLeku)
                    sw.WriteLine(.PocSlozekIplp)
                    With .Doklad
                        sw.WriteLine(.DatumVystaveni)
                        sw.WriteLine(.PlatnostDo)
                        sw.WriteLine(.Akutni)
                        sw.WriteLine(.Rodina)
                        sw.WriteLine(.Preshranicni)
                        sw.WriteLine(.Opakovani)
                        With .Pacient
                            sw.WriteLine(.Prijmeni)
                            sw.WriteLine(.Jmena)
                            sw.WriteLine(.DatumNarozeni)
                            sw.WriteLine(.NazevUlice)
                            sw.WriteLine(.CisloPopisne)
                            sw.WriteLine(.CisloEvidencni)
                            sw.WriteLine(.CisloOrientacni)
                            sw.WriteLine(.NazevObce)
                            sw.WriteLine(.NazevCastiObce)
                            sw.WriteLine(.NazevOkresu)
                            sw.WriteLine(.Psc)
                            sw.WriteLine(.DruhDokladu)
                            sw.WriteLine(.CisloDokladu)
                            sw.WriteLine(.Rob)
                            sw.WriteLine(.Cp)
                            sw.WriteLine(.Zp)
                            sw.WriteLine(.Telefon)
                            sw.WriteLine(.Email)
                            sw.WriteLine(.Notifikace)
                            sw.WriteLine(.Veznice)
                            sw.WriteLine(.Hmotnost)
                            sw.WriteLine(.Pohlavi)
                        End With
                        With .Predepisujici
                            sw.WriteLine(.IdLekar)
                            sw.WriteLine(.Oddeleni)
                            sw.WriteLine(.Icz)
                            sw.WriteLine(.Icp)
                            sw.WriteLine(.Pzs)
                            sw.WriteLine(.Telefon)
                            sw.WriteLine(.Email)
                            sw.WriteLine(.Odbornost)
                            sw.WriteLine(.Kraj)
                            sw.WriteLine(.Heslo)
                            sw.WriteLine(.Podpis)
                        End With
                        With .Doporucujici
                            sw.WriteLine(.Prijmeni)
                            sw.WriteLine(.Jmena)
                            sw.WriteLine(.Nazev)
                            sw.WriteLine(.Icz)
                            sw.WriteLine(.Icp)
                            sw.WriteLine(.Ic)
                            sw.WriteLine(.Dic)
                            sw.WriteLine(.Telefon)
                            sw.WriteLine(.Odbornost)
                        End With
                        ' Writes one block per drug, counted by PocLeku. That is the same count
                        ' the loader will use, so the written drug blocks and the count line must
                        ' agree.
                        For IncPom = 0 To (ClassFce.MyCInt(_lokeRecept.PocLeku) - 1)
                            With .Plp(IncPom)
                                sw.WriteLine(.Mnozstvi)
                                sw.WriteLine(.Navod)
                                sw.WriteLine(.Diagnoza)
                                sw.WriteLine(.PridruzenaDiagnoza)
                                sw.WriteLine(.Uhrada)
                                ' Branches on the exact text of TypRcp, while the loader converts
                                ' it through ClassFce.MyCInt. A written file reads back with the
                                ' same layout when TypRcp is stored as a bare digit such as "0".
                                If _lokeRecept.TypRcp = "0" Then
                                    With .HvlpReg
                                        sw.WriteLine(.Kod)
                                        sw.WriteLine(.Atc)
                                        sw.WriteLine(.Nazev)
                                        sw.WriteLine(.Forma)
                                        sw.WriteLine(.Sila)
                                        sw.WriteLine(.CestaPodani)
                                        sw.WriteLine(.Baleni)
                                    End With
                                Else
                                    If _lokeRecept.TypRcp = "1" Then
                                        With .Iplp
                                            sw.WriteLine(.PostupPripravy)
                                            sw.WriteLine(.Nazev)
                                            sw.WriteLine(.CestaPodani)
                                            ' Writes the same PocSlozekIplp components for each
                                            ' Iplp drug, which mirrors the loader's loop.
                                            For Inc2 As Integer = 0 To (ClassFce.MyCInt(_lokeRecept.PocSlozekIplp) - 1)
                                                With .Slozka(Inc2)
                                                    sw.WriteLine(.Mnozstvi)
                                                    sw.WriteLine(.Jednotka)
                                                    sw.WriteLine(.Nazev)
                                                    sw.WriteLine(.Surovina)
                                                    sw.WriteLine(.HvlpReg)
                                                End With
                                            Next
                                        End With
                                    Else
                                        If _lokeRecept.TypRcp = "2" Then
                                            With .Inn
                                                sw.WriteLine(.Nazev)
                                                sw.WriteLine(.Forma)
                                                sw.WriteLine(.Sila)
                                                sw.WriteLine(.CestaPodani)
                                                sw.WriteLine(.Baleni)
                                            End With
                                        Else
                                            If _lokeRecept.TypRcp = "3" Then
                                                With .HvlpNereg
                                                    sw.WriteLine(.Kod)
                                                    sw.WriteLine(.Atc)
                                                    sw.WriteLine(.Nazev)
                                                    sw.WriteLine(.Forma)
                                                    sw.WriteLine(.Sila)
                                                    sw.WriteLine(.CestaPodani)
                                                    sw.WriteLine(.Baleni)
                                                End With
                                            End If
                                        End If
                                    End If
                                End If
                                ' The four trailing per-drug lines are written for every type,
                                ' which matches the loader.
                                sw.WriteLine(.Nezamenovat)
                                sw.WriteLine(.Prekroceni)
                                sw.WriteLine(.ZadankaZp)
                                sw.WriteLine(.IdLpZdroj)
                            End With
                        Next
                        sw.WriteLine(.Pozn)
                        sw.WriteLine(.UpozornitLekare)
                        sw.WriteLine(.Stav)
                        sw.WriteLine(.DruhPojisteni)
                        sw.WriteLine(.ModryPruh)
                    End With
                    With .Zprava
                        ' IdZpravy is not written, which keeps the layout in step with the loader.
                        ' That also means the current message id is lost on a write and reload.
                        sw.WriteLine(.Verze)
                        sw.WriteLine(.SwKlienta)
                    End With
                    ' The 23 trailing fields are written in the same order the loader reads them.
                    ' Adding a field means adding a line on both sides at the same position.
                    sw.WriteLine(.PassWord)
                    sw.WriteLine(.SpecifikaceZz)
                    sw.WriteLine(.AnoPozn)
                    sw.WriteLine(.AnoSloz)
                    sw.WriteLine(.AnoPdf)
                    sw.WriteLine(.AnoQrCode)
                    sw.WriteLine(.AnoPass)
                    sw.WriteLine(.OdLeva)
                    sw.WriteLine(.OdShora)

                    sw.WriteLine(.RezStr1)
                    sw.WriteLine(.RezStr2)
                    sw.WriteLine(.RezStr3)
                    sw.WriteLine(.RezStr4)
                    sw.WriteLine(.RezStr5)

                    sw.WriteLine(.RezBool1)
                    sw.WriteLine(.RezBool2)
                    sw.WriteLine(.RezBool3)

                    sw.WriteLine(.RezDate1)
                    sw.WriteLine(.RezDate2)
                    sw.WriteLine(.RezDate3)

                    sw.WriteLine(.RezDouble1)
                    sw.WriteLine(.RezDouble2)
                    sw.WriteLine(.RezDouble3)
                    sw.Close()
                End With
            End Using

            ' Set only after every line is written and the file is closed. An exception from the
            ' path or a write skips this and returns False.
            Zapis_eReceptu_do_TMP = True

        Catch ex As Exception
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(Zapis_eReceptu_do_TMP))
            Zapis_eReceptu_do_TMP = False
        End Try
    End Function

    ''' <summary>
    ''' Internet connection availability check
    ''' </summary>
    Private Shared Function IsInternetConnection() As Boolean
        ' Any failure to open a stream to the fixed address, whether from DNS, timeout or an HTTP
        ' error, counts as no connection.
        Try
            Using client = New System.Net.WebClient()
                ' Success only means the stream could be opened; nothing is read from it, and
                ' leaving the Using blocks closes it.
                Using stream = client.OpenRead("http://www.google.com")
                    Return True
                End Using
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            ' Being offline is reported as an error too, so each negative check also adds an entry
            ' through Zapis_Chyby_do_Answer_TMP.
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(IsInternetConnection))
            IsInternetConnection = False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the certificate, prescriber and message fields with fixed values, whatever the
    ''' loaded file contained, and then numbers the drugs. It returns True only when there is at
    ''' least one drug.
    ''' </summary>
    Private Shared Function Doplneni_PU_do_eReceptu() As Boolean
        Dim IncPom As Long
        Dim Inc2 As Integer

        Try
            With _lokeRecept
                ' These assignments replace any values read by Nacteni_eReceptu for the same
                ' fields.
                .QCertSn = "01689B4D"
                .QCertSubj = "Ing. Pavel Vzorový"
                .SuklSn = "5800000CC8C04F8C30932C713F000100000CC8"
                .SuklSubj = "Vzorsoft, s.r.o."
                With .Doklad.Predepisujici
                    .IdLekar = "<ID_LEKARE>"
                    .Oddeleni = "Ordinace prakt. lékaře"
                    .Icz = ""
                    .Icp = "57104274"
                    .Pzs = "00000911485"
                    .Telefon = "+420000000000"
                    .Email = "pavel.vzorovy@vzorsoft.example"
                    .Odbornost = "001"
                    .Kraj = "CZ042"
                    .Heslo = "<HESLO>"
                    .Podpis = "MUDr. Testovací Josef"
                End With
                With .Zprava
                    ' Only Verze and SwKlienta are set here; IdZpravy is left as generated during
                    ' loading.
                    .Verze = "201704E"
                    .SwKlienta = "Vzorsoft sro"
                End With
                ' The fields above are already overwritten before this count check, even when the
                ' method goes on to return False.
                If ClassFce.MyCInt(_lokeRecept.PocLeku) > 0 Then
                    ' Numbering starts just above 2000 because the counter is incremented before
                    ' use. Worked example: with PocLeku "3", drugs 0, 1 and 2 get IncPom values
                    ' 2001, 2002 and 2003, each converted through ClassFce.MyStr.
                    IncPom = 2000
                    For Inc2 = 0 To (ClassFce.MyCInt(_lokeRecept.PocLeku) - 1)
                        IncPom = IncPom + 1
                        _lokeRecept.Doklad.Plp(Inc2).IdLpZdroj = ClassFce.MyStr(IncPom, True)
                    Next
                    Return True
                End If
            End With
            ' Reached when PocLeku converts to zero or less, so a prescription without drugs is
            ' reported as not completed.
            Return False
        Catch ex As Exception
            ' An exception, for example from a PocLeku beyond the Plp array bounds, is logged,
            ' written to the answer file and returns False. Any IdLpZdroj values assigned before
            ' it stay in place.
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(Doplneni_PU_do_eReceptu))
            Return False
        End Try

    End Function

End Class
End Namespace
