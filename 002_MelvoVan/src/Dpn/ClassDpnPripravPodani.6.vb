' Resets, fills and checks a nested submission record of string fields, and keeps a running
' four-digit counter in a text file on drive D that feeds the reference number CisloRozh.
' Vzorove_Naplneni_DpnPripravPodani drives the flow: it first calls Vynulovani_DpnPripravPodani,
' then Hlavicka_Dpn for the header, then Dej_CisloRozh for the counter, and fills only the
' sections that belong to the requested part number. Dej_CisloRozh only reads the counter, so
' Zapis_CisloRozh must be called to save a number that has been used. Dej_KodSluzbyDpn turns the
' same part number into a service code. Errors show a message box only when the global HlaAll is
' set.
Imports MelvoVan.Common.GlobalParams
Imports MelvoVan.Common.ClassFce

Imports System.Windows.Forms
Imports System.IO
Imports System.Text

Namespace Dpn
Partial Public Class ClassDpnPripravPodani

    ''' <summary>
    ''' Sets every string field of the record to "", including both five-slot outing time arrays and
    ''' the three ten-slot arrays in Param, so a reused structure carries no values over from a
    ''' previous submission.
    ''' </summary>
    Private Shared Sub Vynulovani_DpnPripravPodani(ByRef dpnPripravPodani As TypDpnPripravPodani)
        ' If any array is not allocated with enough elements, the exception ends the reset at that
        ' point, and the fields after it keep their old values.
        Try

            With dpnPripravPodani

                With .HlavickaDpn
                    .DilDpn = ""
                    .CertSn = ""
                    .CertSubj = ""
                    .SuklSn = ""
                    .SuklSubj = ""
                    .VerzeSluzby = ""
                    .DuvodUcel = ""
                    .Popis = ""
                    .IcpE = ""
                    .PriJmeLek = ""
                    .NazOrd = ""
                    .Ico = ""
                    .VarSym = ""
                    .CisCer = ""
                    .IdDatSchr = ""
                    .KodSsz = ""
                    .SpravcePoj = ""
                    .CisloRozh = ""
                    .OprPod = ""
                End With

                With .Pojistenec
                    .Jme = ""
                    .Pri = ""
                    .Tit = ""
                    .Rc = ""
                    .DatNar = ""
                    .Tel = ""
                End With

                With .AdresaMistaPobytu
                    .Uli = ""
                    .CisPop = ""
                    .CisOri = ""
                    .NazObce = ""
                    .Dodat = ""
                    .Psc = ""
                    .KodStatu = ""
                End With

                With .Zamestnani
                    .IdZam = ""
                    .Nazev = ""
                    .VarSym = ""
                    .Profese = ""
                    With .Adresa
                        .Uli = ""
                        .CisPop = ""
                        .CisOri = ""
                        .NazObce = ""
                        .Dodat = ""
                        .Psc = ""
                        .KodStatu = ""
                    End With
                End With

                With .PracovniNeschopnostZacatek
                    .DatVys = ""
                    .DatNesOd = ""
                    .Dg = ""
                    With .LekarVystavil
                        .NazevPzs = ""
                        .IcoPzs = ""
                        .IczPzs = ""
                        .Icpe = ""
                        .JmeLek = ""
                    End With
                    With .UpresneniNeschopnosti
                        .NemUrz = ""
                        .PracUraz = ""
                        .UrazJOs = ""
                        .AlkOma = ""
                    End With
                    With .Vychazky
                        .DatVychOd = ""
                        .DatVychDo = ""
                        With .VychDen
                            ' Slots 0 to 4 are cleared, so Od_ and Do_ must each have at least
                            ' five elements.
                            For i = 0 To 4
                                .Od_(i) = ""
                                .Do_(i) = ""
                            Next
                        End With
                    End With
                End With

                With .PracovniNeschopnostUkonceni
                    .DatVys = ""
                    .DatNesOd = ""
                    .Dg = ""
                    With .LekarVystavil
                        .NazevPzs = ""
                        .IcoPzs = ""
                        .IczPzs = ""
                        .Icpe = ""
                        .JmeLek = ""
                    End With
                    With .UpresneniNeschopnosti
                        .NemUrz = ""
                        .PracUraz = ""
                        .UrazJOs = ""
                        .AlkOma = ""
                    End With
                    .DatVysUkon = ""
                    .DatNesDo = ""
                    .DgKonec = ""
                    With .LekarRozhodl
                        .NazevPzs = ""
                        .IcoPzs = ""
                        .IczPzs = ""
                        .Icpe = ""
                        .JmeLek = ""
                    End With
                End With

                With .PracovniNeschopnostTrvani
                    .DatVysPtdpn = ""
                    .DatVysKeDni = ""
                    With .LekarPotvrdil
                        .NazevPzs = ""
                        .IcoPzs = ""
                        .IczPzs = ""
                        .Icpe = ""
                        .JmeLek = ""
                    End With
                    .DatPravTrvDo = ""
                End With

                With .HlaOseLek

                    With .LekarVystavil
                        .NazevPzs = ""
                        .IcoPzs = ""
                        .IczPzs = ""
                        .Icpe = ""
                        .JmeLek = ""
                    End With

                    With .ZmenaMistaPobytu
                        .Uli = ""
                        .CisPop = ""
                        .CisOri = ""
                        .NazObce = ""
                        .Dodat = ""
                        .Psc = ""
                        .KodStatu = ""
                        .PlatOd = ""
                        .PlatDo = ""
                    End With

                    With .ZmenaDiagnozy
                        .DatZme = ""
                        .Dg = ""
                    End With

                    With .PoruseniLecebnehoRezimu
                        .PorusLecRez = ""
                        .PoznPorRez = ""
                    End With

                    With .PredaniDoPece
                        .PredDoPece = ""
                        .DatZme = ""
                    End With

                    With .PrevzetiDoPece
                        .PrevDoPece = ""
                        .DatZme = ""

                        With .LekarPredal
                            .NazevPzs = ""
                            .IcoPzs = ""
                            .IczPzs = ""
                            .Icpe = ""
                            .JmeLek = ""
                        End With

                    End With

                    With .ZmenaVychazek

                        With .Vychazky
                            .DatVychOd = ""
                            .DatVychDo = ""
                            With .VychDen
                                For i = 0 To 4
                                    .Od_(i) = ""
                                    .Do_(i) = ""
                                Next
                            End With
                        End With

                        .PovolVych = ""
                        .ZrusVych = ""
                        .IndVych = ""
                    End With

                    With .ZmenaHospitalizace
                        .ZmenaHosp = ""
                        .HospOd = ""
                        .HospDo = ""
                    End With

                End With

                With .Param
                    ' Indexes 0 to 9 are cleared here, so DatKon, TrvDpn and DatPris must each
                    ' have at least ten elements.
                    For i = 0 To 9
                        .DatKon(i) = ""
                        .TrvDpn(i) = ""
                        .DatPris(i) = ""
                    Next
                    .CoTiskDokl = ""
                    .TiskS = ""
                    .PrintName = ""
                    .Eu = ""
                    .TypViewer = ""
                End With

            End With

        Catch ex As Exception
            ' When HlaAll is False the failure is silent, and the caller cannot tell that the
            ' reset stopped partway.
            If HlaAll Then MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the counter part of a reference number, which is everything from index 14 onward, back
    ''' to the counter file so that the next Dej_CisloRozh(True) moves past it.
    ''' </summary>
    Private Shared Sub Zapis_CisloRozh(cisloRozh As String)
        Try
            ' Three fixed reference numbers are never saved, so passing one of them leaves the
            ' stored counter as it was.
            If cisloRozh <> "952093838751200843" And
               cisloRozh <> "952093833143499557" And
               cisloRozh <> "952093833127127769" Then
                ' The False argument overwrites the file, so it only ever holds one counter line.
                Using fs As New StreamWriter("D:\CisloRozhDpn.txt", False, System.Text.Encoding.Default)
                    ' Example: with an eight-character IcpE, a number built on 7 March 2025 with
                    ' counter 0005 is "12345678" & "25" & "0307" & "0005". That is 18 characters,
                    ' and Substring(14) gives "0005". A number shorter than 15 characters makes
                    ' Substring throw, and the error is handled by the Catch block.
                    fs.WriteLine(cisloRozh.Substring(14))
                    fs.Close()
                End Using
            End If
        Catch ex As Exception
            If HlaAll Then MsgBox(ex.Message, vbCritical, "Chyba ...")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored counter as a string of at least four digits, plus one when pridat is
    ''' True. The incremented value is not written back; only Zapis_CisloRozh updates the file.
    ''' </summary>
    Private Shared Function Dej_CisloRozh(pridat As Boolean) As String
        Dim cisloRozh As String = Nothing
        Try
            ' The first time it runs, the file is created with "0001" and "0001" is returned,
            ' whatever the value of pridat.
            If File_Exists("D:\CisloRozhDpn.txt") Then
                Using fs As New StreamReader("D:\CisloRozhDpn.txt", System.Text.Encoding.Default)
                    ' Only the first line is read. An empty file leaves cisloRozh as Nothing, and
                    ' what follows depends on how MyCLng handles that.
                    If fs.Peek >= 0 Then cisloRozh = fs.ReadLine()
                End Using
                If pridat Then
                    ' Example: a stored "0041" gives "0042". At 9999, adding one gives "10000", a
                    ' five-digit counter that makes the reference number one character longer.
                    Return Format(MyCLng(cisloRozh) + 1, "0000")
                Else
                    Return Format(MyCLng(cisloRozh), "0000")
                End If
            Else
                Using fs As New StreamWriter("D:\CisloRozhDpn.txt", False, System.Text.Encoding.Default)
                    fs.WriteLine("0001")
                    fs.Close()
                End Using
                Return "0001"
            End If
        Catch ex As Exception
            If HlaAll Then MsgBox(ex.Message, vbCritical, "Chyba ...")
            ' A read or write failure falls back to "0001", which can repeat a number that was
            ' already used.
            Return "0001"
        End Try
    End Function

    ''' <summary>
    ''' Builds a complete sample submission for part dilDpn and returns True. It returns False if
    ''' the header cannot be filled or if any step throws.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_DpnPripravPodani(ByRef dpnPripravPodani As TypDpnPripravPodani, dilDpn As Integer) As Boolean
        Try

            ' The reset must come first, so that sections not used by this part number stay empty
            ' rather than holding data from an earlier call.
            Vynulovani_DpnPripravPodani(dpnPripravPodani)

            With dpnPripravPodani.HlavickaDpn
                ' Hlavicka_Dpn supplies the header values from the current setup. When it fails,
                ' the function returns False and the record stays reset.
                If Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, .PriJmeLek, .VerzeSluzby, .VarSym, .IdDatSchr, .Icz) Then
                    .DilDpn = MyStr(dilDpn, True)
                    .Popis = "QuadeDex;Medical;10.20/2025"
                    .KodSsz = "557"
                    .SpravcePoj = "101"
                    ' OprPod defaults to "1". The cases below set it to "0" for parts 1, 3, 4 and
                    ' 5, so any other part number keeps "1" and gets no CisloRozh.
                    .OprPod = "1"
                    .Icz = ""
                    Select Case dilDpn
                        Case 1
                            .OprPod = "0"
                            ' The reference number is IcpE, then the two-digit year, then MMdd,
                            ' then the counter. In 2025 the year part is Format(Now, "yyyy") =
                            ' "2025" cut to "25". Part 1 takes the next counter value, so it
                            ' starts a new number.
                            .CisloRozh = .IcpE & Format(Now, "yyyy").ToString.Substring(2, 2) & Format(Now, "MMdd") & Dej_CisloRozh(True)
                        Case 3
                            .OprPod = "0"
                            .CisloRozh = .IcpE & Format(Now, "yyyy").ToString.Substring(2, 2) & Format(Now, "MMdd") & Dej_CisloRozh(False)
                            .CisloRozh = "952093832008180007"
                        Case 4
                            .OprPod = "0"
                            ' Parts 3, 4 and 5 use the current counter without adding one, so they
                            ' point back to the number made by the latest saved part 1.
                            .CisloRozh = .IcpE & Format(Now, "yyyy").ToString.Substring(2, 2) & Format(Now, "MMdd") & Dej_CisloRozh(False)
                        Case 5
                            .OprPod = "0"
                            .CisloRozh = .IcpE & Format(Now, "yyyy").ToString.Substring(2, 2) & Format(Now, "MMdd") & Dej_CisloRozh(False)
                    End Select
                Else
                    Return False
                End If
            End With

            With dpnPripravPodani.Pojistenec
                .Rc = "6009250412"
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
                ' Removes any slash from the birth number, so Rc holds only the characters around
                ' it.
                .Rc = Replace(.Rc, "/", "")
            End With

            ' Only parts 1 and 3 get a residence address and an employer. For other parts these
            ' sections stay as cleared by the reset.
            If dilDpn = 1 Or dilDpn = 3 Then
                With dpnPripravPodani.AdresaMistaPobytu
                    .Uli = "Na Ohradě"
                    .CisPop = "4980"
                    .CisOri = "123A"
                    .NazObce = "Strakonice"
                    .Dodat = "přízemí"
                    .Psc = "38601"
                    .KodStatu = "CZ"
                End With

                With dpnPripravPodani.Zamestnani
                    ' SpravcePoj was set to "101" above, so as written this Select always takes
                    ' the first branch, and the other branches only run if that assignment
                    ' changes.
                    Select Case dpnPripravPodani.HlavickaDpn.SpravcePoj
                        Case "101"
                            .Nazev = "Krušnohorské strojírny a.s."
                            .Profese = "Elektromechanik"
                            With .Adresa
                                .Uli = "Komenského"
                                .CisPop = "1234"
                                .CisOri = "111A"
                                .NazObce = "Komořany"
                                .Dodat = "dodatek"
                                .Psc = "43411"
                                .KodStatu = "CZ"
                            End With
                        Case "102"
                            .Nazev = "Bezpečnostní sbory ČR"
                            .Profese = "policajt"
                            With .Adresa
                                .Uli = "Nad Štolou"
                                .CisPop = "936"
                                .CisOri = "3"
                                .NazObce = "Praha"
                                .Psc = "17034"
                                .KodStatu = "CZ"
                            End With
                        Case "103"
                            .Nazev = "Ministerstvo obrany"
                            .Profese = "voják"
                            With .Adresa
                                .Uli = "Tychonova"
                                .CisPop = "221"
                                .CisOri = "1"
                                .NazObce = "Praha"
                                .Psc = "16000"
                                .KodStatu = "CZ"
                            End With
                        Case "104"
                            .Nazev = "Vězeňská služba ČR"
                            .Profese = "dozorce"
                            With .Adresa
                                .Uli = "Soudní"
                                .CisPop = "1672"
                                .CisOri = "1a"
                                .NazObce = "Praha"
                                .Psc = "14067"
                                .KodStatu = "CZ"
                            End With
                        Case "105"
                            .Nazev = "Generální ředitelství cel"
                            .Profese = "celník"
                            With .Adresa
                                .Uli = "Budějovická"
                                .CisPop = "1387"
                                .CisOri = "7"
                                .NazObce = "Praha"
                                .Psc = "14096"
                                .KodStatu = "CZ"
                            End With
                    End Select
                End With

            End If

            ' Each part number fills its own section. A part number not listed here gets only the
            ' header, the insured person and Param.
            Select Case dilDpn

                Case 1
                    With dpnPripravPodani.PracovniNeschopnostZacatek
                        ' Dates are written as "dd.MM.yyyy" text, for example "07.03.2025", and
                        ' use the local clock.
                        .DatVys = Now.ToString("dd.MM.yyyy")
                        .DatNesOd = Now.ToString("dd.MM.yyyy")
                        .Dg = "J11"
                        With .LekarVystavil
                            ' In every case, the doctor block copies the header's provider name,
                            ' ICO, ICPE and doctor name, so it always matches the sender in
                            ' HlavickaDpn. IczPzs is left empty.
                            .NazevPzs = dpnPripravPodani.HlavickaDpn.NazOrd
                            .IcoPzs = dpnPripravPodani.HlavickaDpn.Ico
                            .Icpe = dpnPripravPodani.HlavickaDpn.IcpE
                            .JmeLek = dpnPripravPodani.HlavickaDpn.PriJmeLek
                        End With
                        With .UpresneniNeschopnosti
                            .NemUrz = "NEM"
                            .PracUraz = "0"
                            .UrazJOs = "0"
                            .AlkOma = "0"
                        End With
                        With .Vychazky
                            .DatVychOd = Now.ToString("dd.MM.yyyy")
                            .DatVychDo = Now.ToString("dd.MM.yyyy")
                            With .VychDen
                                ' Only the first of the five daily outing slots is filled.
                                ' Prazdne_Casy treats one slot with both times set as "not empty".
                                .Od_(0) = "09:00:00"
                                .Do_(0) = "10:00:00"
                            End With
                        End With
                    End With

                Case 3
                    With dpnPripravPodani.PracovniNeschopnostUkonceni
                        ' The start of the incapacity is a fixed past date, while the end dates
                        ' below use today, so the period always ends after it starts.
                        .DatVys = "30.09.2020"
                        .DatNesOd = "30.09.2020"
                        .Dg = "M232"
                        With .LekarVystavil
                            .NazevPzs = dpnPripravPodani.HlavickaDpn.NazOrd
                            .IcoPzs = dpnPripravPodani.HlavickaDpn.Ico
                            .Icpe = dpnPripravPodani.HlavickaDpn.IcpE
                            .JmeLek = dpnPripravPodani.HlavickaDpn.PriJmeLek
                        End With
                        With .UpresneniNeschopnosti
                            .NemUrz = "NEM"
                            .PracUraz = "0"
                            .UrazJOs = "0"
                            .AlkOma = "0"
                        End With
                        .DatVysUkon = Now.ToString("dd.MM.yyyy")
                        .DatNesDo = Now.ToString("dd.MM.yyyy")
                        .DgKonec = "M232"
                        With .LekarRozhodl
                            .NazevPzs = dpnPripravPodani.HlavickaDpn.NazOrd
                            .IcoPzs = dpnPripravPodani.HlavickaDpn.Ico
                            .Icpe = dpnPripravPodani.HlavickaDpn.IcpE
                            .JmeLek = dpnPripravPodani.HlavickaDpn.PriJmeLek
                        End With
                    End With

                Case 4
                    With dpnPripravPodani.PracovniNeschopnostTrvani
                        .DatVysPtdpn = Now.ToString("dd.MM.yyyy")
                        .DatVysKeDni = Now.ToString("dd.MM.yyyy")
                        With .LekarPotvrdil
                            .NazevPzs = dpnPripravPodani.HlavickaDpn.NazOrd
                            .IcoPzs = dpnPripravPodani.HlavickaDpn.Ico
                            .Icpe = dpnPripravPodani.HlavickaDpn.IcpE
                            .JmeLek = dpnPripravPodani.HlavickaDpn.PriJmeLek
                        End With
                        .DatPravTrvDo = Now.ToString("dd.MM.yyyy")
                    End With

                Case 5
                    ' For part 5, only the issuing doctor is filled. The other change subsections
                    ' keep the empty values from the reset.
                    With dpnPripravPodani.HlaOseLek

                        With .LekarVystavil
                            .NazevPzs = dpnPripravPodani.HlavickaDpn.NazOrd
                            .IcoPzs = dpnPripravPodani.HlavickaDpn.Ico
                            .Icpe = dpnPripravPodani.HlavickaDpn.IcpE
                            .JmeLek = dpnPripravPodani.HlavickaDpn.PriJmeLek
                        End With

                        With .ZmenaMistaPobytu
                        End With

                        With .ZmenaDiagnozy
                        End With

                        With .PoruseniLecebnehoRezimu
                        End With

                        With .PredaniDoPece
                        End With

                        With .PrevzetiDoPece
                            With .LekarPredal
                            End With
                        End With

                        With .ZmenaVychazek
                            With .Vychazky
                                With .VychDen
                                End With
                            End With
                        End With

                        With .ZmenaHospitalizace
                        End With

                    End With
            End Select

            With dpnPripravPodani.Param
                .CoTiskDokl = "1"
                .TiskS = "1"
                ' The print target is whatever MyGetDefaultPrinter returns at the moment the
                ' sample is built.
                .PrintName = MyGetDefaultPrinter()
                .Eu = "0"
                .TypViewer = "0"
            End With

            Return True

        Catch ex As Exception
            If HlaAll Then MsgBox(ex.Message, vbCritical)
            Return False
        End Try
    End Function

    '****************************************************************************************************
    ' Vráti KODU Rest služby (IKRE)
    '****************************************************************************************************
    Private Shared Function Dej_KodSluzbyDpn(dilDpn As Integer) As String
        ' Part numbers 11 to 14 have service codes, but the sample builder above fills only parts
        ' 1, 3, 4 and 5. Any number without a code returns "", which callers can test to reject
        ' the part.
        Select Case dilDpn
            Case 1
                Return "IkreDpnPripravPodaniRdpn1"
            Case 3
                Return "IkreDpnPripravPodaniRdpn3"
            Case 4
                Return "IkreDpnPripravPodaniPtdpn"
            Case 5
                Return "IkreDpnPripravPodaniHol"
            Case 11
                Return "IkreDpnPripravPodaniZolusu"
            Case 12
                Return "IkreDpnPripravPodaniZolusou"
            Case 13
                Return "IkreDpnPripravPodaniZuspvy"
            Case 14
                Return "IkreDpnPripravPodaniZpnpus"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns False as soon as any of the five slots has Je_Text true for both its start and end
    ''' time. It returns True only when no slot has both, which includes slots with just one of the
    ''' two times set.
    ''' </summary>
    Private Shared Function Prazdne_Casy(ByRef vychDen As TypVychDen) As Boolean
        Dim prazdne As Boolean = False
        For i = 0 To 4
            ' Example: Od_(2) = "09:00:00" and Do_(2) = "10:00:00" returns False at i = 2, while
            ' Od_(0) = "09:00:00" with an empty Do_(0) and no other times returns True.
            If Je_Text(vychDen.Od_(i)) And Je_Text(vychDen.Do_(i)) Then Return prazdne
        Next
        prazdne = True
        Return prazdne
    End Function

End Class
End Namespace
