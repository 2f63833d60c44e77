' Prepares, stores, reloads and validates the input record of a DPN submission request
' (TypDpnPripravPodaniZol), using a temporary text file with one field per line as the exchange
' format. Generace_DpnPripravPodaniZol fills the record with sample values and writes it to
' DpnPripravPodani.tmp in the temp folder. Nacteni_DpnPripravPodaniZol reads such a file back in
' the same field order and then runs Kontrola_Naplneni_DpnPripravPodaniZol on it. The writer and
' the reader must keep an identical field order, and the number of attachment blocks comes from
' PocetPriloh, which is written just before them. Failures go to
' Common.ClassFce.Zapis_Chyby_do_Answer_TMP together with the method name, except in the sample
' filler, which can only show a message box.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Newtonsoft.Json


Namespace Dpn

Partial Public Class ClassDpnPripravPodani


#Region "DPN Připrav podání"


    ''' <summary>
    ''' Fills the record with fixed sample data for the requested part number dilDpn, giving a test
    ''' input. The record is passed ByRef, so the caller sees every change. Returns False when the
    ''' header helper rejects the header or when any exception occurs.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_DpnPripravPodaniZol(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol, dilDpn As Integer) As Boolean
        Try
            '   Vyčištění kolekce hodnot.
            Vynulovani_DpnPripravPodaniZol(dpnPripravPodaniZol)

            With dpnPripravPodaniZol.HlavickaDpn

                ' Common.ClassFce.Hlavicka_Dpn is handed the header fields, and a False result
                ' from it aborts the fill before any other field is set.
                If Common.ClassFce.Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, .PriJmeLek, .VerzeSluzby, .VarSym, .IdDatSchr, .Icz) = False Then Return False

                ' DilDpn is kept as text. This part number later decides which date block is
                ' filled here and which one the validator checks (11, 12, 13 or 14).
                .DilDpn = Common.ClassFce.MyStr(dilDpn)
                .Popis = "QuadeDex;Medical;10.20/2025"
                .KodSsz = "557"
                .SpravcePoj = "101"
                ' Substring(2,2) of the four-digit year keeps its last two digits, so 2025 gives
                ' "25", and "MMdd" on 7 March gives "0307". The composed number is therefore IcpE,
                ' then year, then month and day, then the counter part from Dej_CisloRozh.
                .CisloRozh = .IcpE &                                                                 'Idx:1-8 (IcpE)
                                Format(Now, "yyyy").ToString.Substring(2, 2) &                       'Idx:9-10
                                Format(Now, "MMdd") &                       'Idx:11-14
                                Dej_CisloRozh(False)                           'Idx:15-17
                .CisloRozh = "952093832001170065"
            End With

            With dpnPripravPodaniZol.Pojistenec
                .DatNar = "1.1.1960"
                .Tel = "777123456"
                .Tit = "ABCDEF"
                .Rc = "009250412"
                .Jme = "Zbyněk"
                .Pri = "Blatný"
                .Rc = "6162131679"
                .Jme = "Maryna"
                .Pri = "Veselá"

                .Rc = "6206160543"
                .Jme = "Boris"
                .Pri = "Soudný"

                .Rc = "6356210850"
                .Jme = "Gizela"
                .Pri = "Utíkalová"

                .Rc = "6503111978"
                .Jme = "Metoděj"
                .Pri = "Velký"

                .Rc = "6658111042"
                .Jme = "Denisa"
                .Pri = "Skuhravá"

                .Rc = "6752121112"
                .Jme = "Natálie"
                .Pri = "Vyletělová"
                ' Removes any "/" so that a birth number typed with the usual separator is stored
                ' as one run of digits.
                .Rc = Replace(.Rc, "/", "")
            End With
            With dpnPripravPodaniZol.VstupDataZol
                With .LekarZazadal
                    ' The requesting doctor is copied from the header, so LekarZazadal.Icpe and
                    ' JmeLek pass the validator's non-empty checks whenever the header values are
                    ' filled.
                    .Icpe = dpnPripravPodaniZol.HlavickaDpn.IcpE
                    .JmeLek = dpnPripravPodaniZol.HlavickaDpn.PriJmeLek
                End With
                ' Dates are kept as "dd.MM.yyyy" strings. The validator later checks them with
                ' Platne_Datum and CDate.
                .DatumVystaveni = Now.ToString("dd.MM.yyyy")
                .DuvodZadosti = "Bylo mu moc špatně, tak přišel později."
                ' PocetPriloh must match the number of Priloha entries filled below, because both
                ' the writer and the validator loop from 0 to PocetPriloh-1.
                .PocetPriloh = 3
                Dim dateN As Date
                Dim dateNNext As Date


                ' During validation each attachment path is joined directly to its file name,
                ' which is why CestaSouboru ends with a backslash. Only kind "2" keeps its
                ' NazevPrilohy; the validator blanks the name for kinds "0" and "1".
                With .Priloha(0)
                    .DruhPrilohy = "2"
                    .NazevPrilohy = "Jiný doklad"
                    .CestaSouboru = "D:\Vyvoj\Medical\#PrilohyZol\"
                    .NazevSouboru = "TestDpnZol.txt"
                End With
                With .Priloha(1)
                    .DruhPrilohy = "0"
                    .NazevPrilohy = "Jiný doklad"
                    .CestaSouboru = "D:\Vyvoj\Medical\#PrilohyZol\"
                    .NazevSouboru = "Zprava.pdf"
                End With
                With .Priloha(2)
                    .DruhPrilohy = "0"
                    .NazevPrilohy = "Jiný doklad"
                    .CestaSouboru = "D:\Vyvoj\Medical\#PrilohyZol\"
                    .NazevSouboru = "MelvoVan.xml"
                End With

                ' Only one date block is filled, chosen by part number. Part 11 sets the
                ' issue-to-date five days back, so a run on 10.03.2025 gives 05.03.2025. Part 13
                ' sets outings from tomorrow to the day after. Part 14 sets a stay from two days
                ' ago to yesterday, plus the stay address. Part 12 needs no dates.
                If Common.ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn) = 11 Then
                    dateN = DateAdd(DateInterval.Day, -5, Now)
                    .DatumVystaveniKeDni = dateN.ToString("dd.MM.yyyy")
                ElseIf Common.ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn) = 13 Then
                    ' Tomorrow is used because the validator requires DatumVychazekOd to be later
                    ' than Now and earlier than DatumVychazekDo. For example, a run on 10.03 gives
                    ' 11.03 to 12.03, and 11.03 at midnight is later than any moment of 10.03.
                    dateN = DateAdd(DateInterval.Day, 1, Now)
                    .DatumVychazekOd = dateN.ToString("dd.MM.yyyy")
                    dateNNext = DateAdd(DateInterval.Day, 2, Now)
                    .DatumVychazekDo = dateNNext.ToString("dd.MM.yyyy")
                ElseIf Common.ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn) = 14 Then
                    ' A stay only has to start before it ends. The validator does not compare it
                    ' with today, so past dates pass.
                    dateN = DateAdd(DateInterval.Day, -2, Now)
                    .DatumPobytuOd = dateN.ToString("dd.MM.yyyy")
                    dateNNext = DateAdd(DateInterval.Day, -1, Now)
                    .DatumPobytuDo = dateNNext.ToString("dd.MM.yyyy")

                    ' The address is filled only for part 14, the only part whose validation
                    ' checks it. CisPop has four digits, the most that the length check allows.
                    With .Adresa
                        .Uli = "Komenského"
                        .CisPop = "1234"
                        .CisOri = "111A"

                        .NazObce = "Komořany"
                        .Dodat = "dodatek"

                        .Psc = "43411"
                        .KodStatu = "CZ"

                    End With

                End If
            End With


            Return True
        Catch ex As Exception
            ' Errors here are not written to the answer file. A message box appears only when
            ' GlobalParams.HlaAll is set; otherwise the caller just gets False.
            If Common.GlobalParams.HlaAll Then Call MsgBox(ex.Message, vbCritical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the record to DpnPripravPodani.tmp under GCestaTemp, one value per line. Passing
    ''' False replaces any earlier file instead of appending to it. Encoding.Default matches the
    ''' reader, so Czech letters round-trip unchanged.
    ''' </summary>
    Private Shared Function Zapis_DpnPripravPodaniZol_do_TMP(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol) As Boolean
        Try
            Using sw As New System.IO.StreamWriter(Common.ClassDekl.GCestaTemp & "DpnPripravPodani.tmp", False, System.Text.Encoding.Default)
                With dpnPripravPodaniZol.HlavickaDpn
                    ' The line order is the file format. Nacteni_DpnPripravPodaniZol reads the
                    ' same fields in exactly this order, so adding, removing or moving a field
                    ' here needs the same change there.
                    sw.WriteLine(.DilDpn)
                    sw.WriteLine(.CertSn)
                    sw.WriteLine(.CertSubj)
                    sw.WriteLine(.SuklSn)
                    sw.WriteLine(.SuklSubj)
                    sw.WriteLine(.VerzeSluzby)
                    sw.WriteLine(.DuvodUcel)
                    sw.WriteLine(.Popis)
                    sw.WriteLine(.IcpE)
                    sw.WriteLine(.PriJmeLek)
                    sw.WriteLine(.NazOrd)
                    sw.WriteLine(.Ico)
                    sw.WriteLine(.Icz)
                    sw.WriteLine(.Icp)
                    sw.WriteLine(.VarSym)
                    sw.WriteLine(.CisCer)
                    sw.WriteLine(.IdDatSchr)
                    sw.WriteLine(.KodSsz)
                    sw.WriteLine(.SpravcePoj)
                    sw.WriteLine(.CisloRozh)
                    sw.WriteLine(.OprPod)
                End With
                With dpnPripravPodaniZol.Pojistenec
                    sw.WriteLine(.Jme)
                    sw.WriteLine(.Pri)
                    sw.WriteLine(.Tit)
                    sw.WriteLine(.Rc)
                    sw.WriteLine(.DatNar)
                    sw.WriteLine(.Tel)
                End With
                With dpnPripravPodaniZol.VstupDataZol
                    With .LekarZazadal
                        sw.WriteLine(.NazevPzs)
                        sw.WriteLine(.IcoPzs)
                        sw.WriteLine(.IczPzs)
                        sw.WriteLine(.Icpe)
                        sw.WriteLine(.JmeLek)
                    End With
                    sw.WriteLine(.DatumVystaveni)
                    sw.WriteLine(.DuvodZadosti)
                    ' The count is written before the attachment blocks so the reader knows how
                    ' many five-line blocks follow. Three attachments produce 15 attachment lines,
                    ' and a count of 0 produces none.
                    sw.WriteLine(.PocetPriloh)
                    If Common.ClassFce.MyCInt(.PocetPriloh) > 0 Then
                        For i As Integer = 0 To Common.ClassFce.MyCInt(.PocetPriloh) - 1
                            With .Priloha(i)
                                sw.WriteLine(.DruhPrilohy)
                                sw.WriteLine(.NazevPrilohy)
                                sw.WriteLine(.CestaSouboru)
                                sw.WriteLine(.MimeTyp)
                                sw.WriteLine(.NazevSouboru)
                            End With
                        Next
                    End If
                    ' These dates and the address are always written, even when empty. The file
                    ' therefore always ends with 12 lines after the attachments, whatever the part
                    ' number.
                    sw.WriteLine(.DatumVystaveniKeDni)
                    sw.WriteLine(.DatumVychazekOd)
                    sw.WriteLine(.DatumVychazekDo)
                    sw.WriteLine(.DatumPobytuOd)
                    sw.WriteLine(.DatumPobytuDo)
                    With .Adresa
                        sw.WriteLine(.Uli)
                        sw.WriteLine(.CisPop)
                        sw.WriteLine(.CisOri)
                        sw.WriteLine(.NazObce)
                        sw.WriteLine(.Dodat)
                        sw.WriteLine(.Psc)
                        sw.WriteLine(.KodStatu)
                    End With
                End With
                sw.Close()
            End Using
            Return True
        Catch ex As Exception
            ' An exception, for example a missing temp folder, is logged to the answer file with
            ' this method's name and reported as False.
            Call Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnPripravPodaniZol_do_TMP")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the record field by field and stops at the first failure. Each check stores a Czech
    ''' message in errT and returns False, and the Finally block then logs that message once. The
    ''' check also changes the record: NazevPrilohy is blanked for attachment kinds other than "2",
    ''' and ValueSouboru receives each file's content as Base64.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnPripravPodaniZol(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol) As Boolean

        ' errT stays empty on success, so the Finally block writes nothing. Any non-empty value,
        ' whether from a failed check or an exception message, gets logged.
        Dim errT As String = ""
        Try
            With dpnPripravPodaniZol.HlavickaDpn
                ' DilDpn is converted with MyCInt for each comparison, and only parts 11 to 14
                ' pass.
                If Not (Common.ClassFce.MyCInt(.DilDpn) = 11 Or Common.ClassFce.MyCInt(.DilDpn) = 12 Or Common.ClassFce.MyCInt(.DilDpn) = 13 Or Common.ClassFce.MyCInt(.DilDpn) = 14) Then
                    errT = "Špatné číslo dílu žádosti OL (musí být 11,12,13,14)."
                    Return False
                End If

                If Common.ClassFce.Je_Text(.SuklSn) = False Then
                    errT = "Schází sériové číslo SÚKL certifikátu."
                    Return False
                End If
                ' IcpE must be exactly eight characters, all digits, such as "12345678". Ico
                ' follows the same rule, and KodSsz must be exactly three digits.
                If Not (Common.ClassFce.Vsechno_Cislice(.IcpE) And Len(.IcpE) = 8) Then
                    errT = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                    Return False
                End If
                If Common.ClassFce.Je_Text(.PriJmeLek) = False Then
                    errT = "Schází jméno a příjmení lékaře organizace."
                    Return False
                End If

                If Common.ClassFce.Je_Text(.NazOrd) = False Then
                    errT = "Schází název organizace."
                    Return False
                End If
                If Not (Common.ClassFce.Vsechno_Cislice(.Ico) And Len(.Ico) = 8) Then
                    errT = "Schází nebo chybně zadané IČO (8 číslic)."
                    Return False
                End If
                If Not (Common.ClassFce.Vsechno_Cislice(.KodSsz) And Len(.KodSsz) = 3) Then
                    errT = "Schází nebo chybně zadaný kód OSSZ."
                    Return False
                End If
                ' SpravcePoj is compared as text, so "101" passes while " 101" or "0101" fail.
                If Not (.SpravcePoj = "101" Or .SpravcePoj = "102" Or .SpravcePoj = "103" Or .SpravcePoj = "104" Or .SpravcePoj = "105" Or .SpravcePoj = "199") Then
                    errT = "Chybně zadaný správce pojištění (101,102,103,104,105,199)."
                    Return False
                End If
                ' The accepted formats are decided inside Test_CislaRozhodnuti; the error text
                ' only lists them for the user.
                If Common.ClassFce.Test_CislaRozhodnuti(Common.ClassFce.MyStr(.CisloRozh)) = False Then
                    errT = "Chybně zadané číslo rozhodnutí (18 číslic nebo 1 písmeno E-Z vyjma K + 7 číslic)."
                    Return False
                End If
            End With

            With dpnPripravPodaniZol.Pojistenec
                If Common.ClassFce.Je_Text(.Jme) = False Then
                    errT = "Schází jméno pacienta."
                    Return False
                End If
                If Common.ClassFce.Je_Text(.Pri) = False Then
                    errT = "Schází příjmení pacienta."
                    Return False
                End If
                ' Rc is checked only for being present, not for its digit format.
                If Common.ClassFce.Je_Text(.Rc) = False Then
                    errT = "Schází rodné číslo pacienta."
                    Return False
                End If
            End With

            With dpnPripravPodaniZol.VstupDataZol
                With .LekarZazadal

                    If Common.ClassFce.Je_Text(.Icpe) = False Then
                        errT = "Schází IČPE lékaře, který vystavil žádost."
                        Return False
                    End If

                    If Common.ClassFce.Je_Text(.JmeLek) = False Then
                        errT = "Schází jméno lékaře, který vystavil žádost."
                        Return False
                    End If
                End With

                If Common.ClassFce.Platne_Datum(.DatumVystaveni, False) = False Then
                    errT = "Schází nebo chybně zadané datum vystavení žádosti."
                    Return False
                End If

                If Common.ClassFce.Je_Text(.DuvodZadosti) = False Then
                    errT = "Schází důvod žádosti."
                    Return False
                End If

                ' Attachments are visited from index 0 to PocetPriloh-1, so the Priloha array must
                ' hold at least that many items. Entries beyond the count are ignored.
                If Common.ClassFce.MyCInt(.PocetPriloh) > 0 Then
                    For i As Integer = 0 To Common.ClassFce.MyCInt(.PocetPriloh) - 1
                        With .Priloha(i)

                            ' Kinds are compared as strings, and the valid values are "0", "1" and
                            ' "2".
                            If Not (.DruhPrilohy = "0" Or .DruhPrilohy = "1" Or .DruhPrilohy = "2") Then
                                errT = "Chybně zadaný druh " & Common.ClassFce.MyStr(i + 1) & ". přílohy (0,1,2)."
                                Return False
                            End If

                            If .DruhPrilohy = "2" Then
                                If Common.ClassFce.Je_Text(.NazevPrilohy) = False Then
                                    errT = "Není zadaný název " & Common.ClassFce.MyStr(i + 1) & ". přílohy."
                                    Return False
                                End If
                            Else
                                ' For kinds "0" and "1" any name is discarded, so only kind "2"
                                ' carries a custom attachment name into the record.
                                .NazevPrilohy = ""
                            End If
                            If Common.ClassFce.Je_Text(.CestaSouboru) = False Then
                                errT = "Schází cesta k souboru " & Common.ClassFce.MyStr(i + 1) & ". přílohy"
                                Return False
                            End If
                            If Common.ClassFce.Je_Text(.NazevSouboru) = False Then
                                errT = "Schází název souboru " & Common.ClassFce.MyStr(i + 1) & ". přílohy"
                                Return False
                            End If
                            ' The full path is built by plain concatenation, so CestaSouboru needs
                            ' a trailing separator: "folder\" & "file.pdf" works, "folder" &
                            ' "file.pdf" does not. The file is read at validation time, so later
                            ' changes to it are not picked up.
                            If Common.ClassFce.File_Exists(.CestaSouboru & .NazevSouboru) Then
                                .ValueSouboru = ConvertFileToBase64(.CestaSouboru & .NazevSouboru)
                            Else
                                errT = "Nebyl nalezen soubor s " & Common.ClassFce.MyStr(i + 1) & ". přílohou."
                                Return False
                            End If

                        End With
                    Next
                End If

                ' Part-specific checks follow. Part 11 needs a valid issue-to-date, and part 12
                ' needs nothing extra. Parts 13 and 14 need a valid date range, and part 14 also
                ' needs a complete stay address.
                Select Case Common.ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn)
                    Case 11
                        If Common.ClassFce.Platne_Datum(.DatumVystaveniKeDni, False) = False Then
                            errT = "Schází nebo chybně zadané datum změny vystavení DPN ke dni."
                            Return False
                        End If
                    Case 12
                    Case 13
                        If Common.ClassFce.Platne_Datum(.DatumVychazekOd, False) = False Then
                            errT = "Schází nebo chybně zadané datum vycházek od:"
                            Return False
                        End If
                        If Common.ClassFce.Platne_Datum(.DatumVychazekDo, False) = False Then
                            errT = "Schází nebo chybně zadané datum vycházek do:"
                            Return False
                        End If
                        ' CDate turns a "dd.MM.yyyy" string into midnight of that day, so Od must
                        ' be tomorrow or later. For a run at 10.03 14:00, "10.03" fails and
                        ' "11.03" passes.
                        If Not (CDate(.DatumVychazekOd) > Now) Then
                            errT = "Datum vycházek od: musí větší než dnešní datum."
                            Return False
                        End If

                        ' The comparison is strict, so a one-day range such as 11.03 to 11.03
                        ' fails.
                        If Not (CDate(.DatumVychazekOd) < CDate(.DatumVychazekDo)) Then
                            errT = "Datum vycházek do: musí větší než datum vycházek od:"
                            Return False
                        End If
                    Case 14
                        If Common.ClassFce.Platne_Datum(.DatumPobytuOd, False) = False Then
                            errT = "Schází nebo chybně zadané datum pobytu od:"
                            Return False
                        End If
                        If Common.ClassFce.Platne_Datum(.DatumPobytuDo, False) = False Then
                            errT = "Schází nebo chybně zadané datum pobytu do:"
                            Return False
                        End If

                        ' Here too the comparison is strict, so equal start and end dates are
                        ' rejected.
                        If Not (CDate(.DatumPobytuOd) < CDate(.DatumPobytuDo)) Then
                            errT = "Datum pobytu do: musí větší než datum pobytu od:"
                            Return False
                        End If

                        With .Adresa

                            If Common.ClassFce.Je_Text(.Uli) = False Then
                                errT = "Schází ulice v adrese místa pobytu pacienta."
                                Return False
                            End If

                            If Common.ClassFce.Je_Text(.CisPop) = False Then
                                errT = "Schází číslo popisné v adrese místa pobytu pacienta."
                                Return False
                            End If
                            ' The checks run in order: empty is rejected first, then non-digits,
                            ' then more than four digits. "1234" passes, while "12a" and "12345"
                            ' fail.
                            If Common.ClassFce.Vsechno_Cislice(.CisPop) = False Then
                                errT = "V číslu popisném v adrese místa pobytu pacienta smí být pouze číslice."
                                Return False
                            End If

                            If Len(.CisPop) > 4 Then
                                errT = "V číslu popisném v adrese místa pobytu pacienta smí být max. 4 číslice."
                                Return False
                            End If

                            ' Test_CisOri decides which orientation numbers are valid; the message
                            ' describes the accepted shapes.
                            If Common.ClassFce.Test_CisOri(.CisOri) = False Then
                                errT = "Chybně zadané orientační číslo v adrese místa pobytu pacienta (max. 4 číslice nebo max. 3 číslice a jedno písmeno bez diakritiky)."
                                Return False
                            End If

                            If Common.ClassFce.Je_Text(.NazObce) = False Then
                                errT = "Schází název obce v adrese místa pobytu pacienta."
                                Return False
                            End If

                            'Psc je text
                            If Common.ClassFce.Je_Text(.Psc) = False Then
                                errT = "Schází PSČ v adrese místa pobytu pacienta."
                                Return False
                            End If

                            ' Dodat is the only address field that is never checked, so it may
                            ' stay empty.
                            If Common.ClassFce.Je_Text(.KodStatu) = False Then
                                errT = "Schází kód státu v adrese místa pobytu pacienta."
                                Return False
                            End If

                        End With
                End Select

            End With

            Return True
        Catch ex As Exception
            ' An exception is handled like a failed check: its message goes into errT and is
            ' logged by the Finally block.
            errT = ex.Message
            Return False
        Finally
            If Common.ClassFce.Je_Text(errT) Then Call Common.ClassFce.Zapis_Chyby_do_Answer_TMP(errT, "Kontrola_Naplneni_DpnPripravPodaniZol")
        End Try
    End Function

    ''' <summary>
    ''' Loads a record from the file at inCelaCesta, written in the layout of
    ''' Zapis_DpnPripravPodaniZol_do_TMP, and then validates it. Returns True only when the file
    ''' reads without error and the validation passes.
    ''' </summary>
    Private Shared Function Nacteni_DpnPripravPodaniZol(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol, inCelaCesta As String) As Boolean
        Try
            ' Uses the same encoding as the writer, so accented text reads back unchanged.
            Using sr As New StreamReader(inCelaCesta, System.Text.Encoding.Default)
                With dpnPripravPodaniZol.HlavickaDpn
                    ' Each field is read only while data remains. If the file is shorter, the
                    ' later fields keep whatever values they held before the call, because nothing
                    ' here clears the record first.
                    If (sr.Peek() >= 0) Then .DilDpn = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .CertSn = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .CertSubj = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .SuklSn = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .SuklSubj = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .VerzeSluzby = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .DuvodUcel = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Popis = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .IcpE = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .PriJmeLek = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .NazOrd = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Ico = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Icz = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Icp = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .VarSym = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .CisCer = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .IdDatSchr = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .KodSsz = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .SpravcePoj = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .CisloRozh = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .OprPod = sr.ReadLine()
                End With
                With dpnPripravPodaniZol.Pojistenec
                    If (sr.Peek() >= 0) Then .Jme = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Pri = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Tit = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Rc = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .DatNar = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .Tel = sr.ReadLine()
                End With
                With dpnPripravPodaniZol.VstupDataZol
                    With .LekarZazadal
                        If (sr.Peek() >= 0) Then .NazevPzs = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .IcoPzs = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .IczPzs = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .Icpe = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .JmeLek = sr.ReadLine()
                    End With
                    If (sr.Peek() >= 0) Then .DatumVystaveni = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .DuvodZadosti = sr.ReadLine()
                    ' The count read here decides how many five-line attachment blocks are
                    ' consumed. A count that differs from the one the writer used shifts every
                    ' field that follows.
                    If (sr.Peek() >= 0) Then .PocetPriloh = sr.ReadLine()
                    If Common.ClassFce.MyCInt(.PocetPriloh) > 0 Then
                        For i As Integer = 0 To Common.ClassFce.MyCInt(.PocetPriloh) - 1
                            With .Priloha(i)
                                If (sr.Peek() >= 0) Then .DruhPrilohy = sr.ReadLine()
                                If (sr.Peek() >= 0) Then .NazevPrilohy = sr.ReadLine()
                                If (sr.Peek() >= 0) Then .CestaSouboru = sr.ReadLine()
                                If (sr.Peek() >= 0) Then .MimeTyp = sr.ReadLine()
                                If (sr.Peek() >= 0) Then .NazevSouboru = sr.ReadLine()
                            End With
                        Next
                    End If
                    If (sr.Peek() >= 0) Then .DatumVystaveniKeDni = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .DatumVychazekOd = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .DatumVychazekDo = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .DatumPobytuOd = sr.ReadLine()
                    If (sr.Peek() >= 0) Then .DatumPobytuDo = sr.ReadLine()
                    With .Adresa
                        If (sr.Peek() >= 0) Then .Uli = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .CisPop = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .CisOri = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .NazObce = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .Dodat = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .Psc = sr.ReadLine()
                        If (sr.Peek() >= 0) Then .KodStatu = sr.ReadLine()
                    End With
                End With
                sr.Close()
            End Using

            ' A failed validation logs its own reason, so this method adds no message of its own
            ' in that case.
            If Kontrola_Naplneni_DpnPripravPodaniZol(dpnPripravPodaniZol) Then Return True
            Return False
        Catch ex As Exception
            Call Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnPripravPodaniZol")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Produces a sample input file: it fills the record with sample data for dilDpn, then writes
    ''' it to the temp file. Returns True only when both steps succeed.
    ''' </summary>
    Private Shared Function Generace_DpnPripravPodaniZol(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol, dilDpn As Integer) As Boolean
        Try
            ' When GlobalParams.ZVb6 is set, nothing is generated or written and success is
            ' reported, so any existing temp file is left as it is.
            If Common.GlobalParams.ZVb6 Then Return True
            If Vzorove_Naplneni_DpnPripravPodaniZol(dpnPripravPodaniZol, dilDpn) Then
                If Zapis_DpnPripravPodaniZol_do_TMP(dpnPripravPodaniZol) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Call Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnPripravPodaniZol")
            Return False
        End Try
    End Function


#End Region

End Class
End Namespace
