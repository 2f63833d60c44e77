' Builds and prepares the request for looking up DPN cases by IČPE, using a temporary text file as
' the hand-off between preparing the data and sending it. DpnVratPripadyDleIcpe is the entry
' point: it clears Answer.tmp, then Generace fills, checks and writes the request to
' DpnVratPripadyDleIcpe.tmp, then Nacteni reads it back and passes it to
' DpnVratPripadyDleIcpe_CSSZ. The writer and the reader share one fixed line order for the fields.
' Errors from every step go through Zapis_Chyby_do_Answer_TMP, and each step returns False so the
' next one does not run. Fill_IkreDpnVratPripadyDleRc separately maps a record for the lookup by
' birth number onto the generated service request type.
Imports System.ServiceModel
Imports System.IO
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl

Namespace Dpn
Partial Public Class ClassDpnVratPripady

    ''' <summary>
    ''' Checks the record in place and also normalizes it: it overwrites the paging values and fills
    ''' in the sort defaults, so the record that is later written differs from what the caller
    ''' passed in.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnVratPripadyDleIcpe(ByRef outDpnVratPripadyDleIcpe As TypDpnVratPripadyDleIcpe) As Boolean

        ' Each failing check sets this before its Return False, and the Finally block logs it only
        ' when it is non-empty, so a successful call logs nothing.
        Dim chyba As String = "" 'pro vraceni chybového hlášení

        Try

            ' The checks stop at the first failure, so only one message is reported even when
            ' several fields are wrong.
            If Not Je_Text(outDpnVratPripadyDleIcpe.SuklSn) Then
                chyba = "Schází sériové číslo SÚKL certifikátu."
                Return False
            End If

            If Not Je_Text(outDpnVratPripadyDleIcpe.VerzeSluzby) Then
                chyba = "Schází číslo verze skužby. (1.0.0)"
                Return False
            End If

            'Kontrola kódu IČPE (obecně)
            If Not (Vsechno_Cislice(outDpnVratPripadyDleIcpe.IcpE) And Len(outDpnVratPripadyDleIcpe.IcpE) = 8) Then
                chyba = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                Return False
            End If

            'Kontrola povinnosti
            If Not Je_Text(outDpnVratPripadyDleIcpe.PriJmeLek) Then
                chyba = "Schází příjmení a jméno lékaře."
                Return False
            End If

            If Not Je_Text(outDpnVratPripadyDleIcpe.NazOrd) Then
                chyba = "Schází název organizace."
                Return False
            End If

            ' Both conditions are always evaluated because And does not short-circuit. For
            ' example, "1234567" is all digits but fails on length 7, "12345678" passes, and an
            ' empty value fails because Len gives 0.
            If Not (Vsechno_Cislice(outDpnVratPripadyDleIcpe.Ico) And Len(outDpnVratPripadyDleIcpe.Ico) = 8) Then
                chyba = "Schází nebo chybně zadané IČO (8 číslic)."
                Return False
            End If

            'Kontrola nepovinnosti
            If Je_Text(outDpnVratPripadyDleIcpe.BezPodani) Then
                ' BezPodani is optional: empty passes unchanged, "0" or "1" is accepted, and
                ' anything else, such as "2", is rejected.
                If Not (outDpnVratPripadyDleIcpe.BezPodani = "0" Or outDpnVratPripadyDleIcpe.BezPodani = "1") Then
                    chyba = "Chybně zadané Bezpodani (0/1 nebo prázdno)."
                    Return False
                End If

            End If

            ' Whatever the caller put in Start and Pocet is replaced, so every request starts at
            ' record 1 with a page size of 1000000.
            With outDpnVratPripadyDleIcpe.Strankovani

                .Start = "1" 'konstanta neměnit
                .Pocet = "1000000" 'konstanta neměnit

                With .Trideni

                    If Je_Text(.Atribut) Then

                        ' These are exact string comparisons, so "05" or " 5" are rejected even
                        ' though they mean 5 numerically.
                        If Not (.Atribut = "1" Or
                                .Atribut = "2" Or
                                .Atribut = "3" Or
                                .Atribut = "4" Or
                                .Atribut = "5" Or
                                .Atribut = "6" Or
                                .Atribut = "7" Or
                                .Atribut = "8" Or
                                .Atribut = "9" Or
                                .Atribut = "10" Or
                                .Atribut = "11"
                                ) Then
                            chyba = "Chybně zadaný atribut třídění (1-11)"
                            Return False
                        End If

                    Else

                        ' An empty sort attribute becomes "8". Fill_IkreDpnVratPripadyDleRc below
                        ' uses DatumVystaveni for this same code and for anything unknown.
                        .Atribut = "8"

                    End If

                    ' Any value other than "1", including empty or "true", is stored as "0", so
                    ' only "1" survives as ascending.
                    If Not .Vzestupne = "1" Then
                        .Vzestupne = "0"
                    End If

                End With

            End With

            Return True

        Catch ex As Exception

            ' Puts the exception text into chyba so that the Finally block logs it like any other
            ' check failure.
            chyba = ex.Message
            Return False

        Finally

            ' Finally runs after every Return above, so a failed call is logged exactly once,
            ' under this method's name.
            If Je_Text(chyba) Then
                Zapis_Chyby_do_Answer_TMP(chyba,
                    "Kontrola_Naplneni_DpnVratPripadyDleIcpe")

            End If

        End Try

    End Function

    ''' <summary>
    ''' Writes one field per line in a fixed order of 17 lines, replacing any earlier file.
    ''' Nacteni_DpnVratPripadyDleIcpe reads the same order, so adding or moving a field means
    ''' changing both methods together.
    ''' </summary>
    Private Shared Function Zapis_DpnVratPripadyDleIcpe_do_TMP(ByRef outDpnVratPripadyDleIcpe As TypDpnVratPripadyDleIcpe) As Boolean

        Try

            Using sw As New StreamWriter(GCestaTemp & "DpnVratPripadyDleIcpe.tmp", False, System.Text.Encoding.Default)

                sw.WriteLine(outDpnVratPripadyDleIcpe.CertSn)
                sw.WriteLine(outDpnVratPripadyDleIcpe.SuklSn)
                sw.WriteLine(outDpnVratPripadyDleIcpe.VerzeSluzby)

                sw.WriteLine(outDpnVratPripadyDleIcpe.DuvodUcel)
                sw.WriteLine(outDpnVratPripadyDleIcpe.Popis)

                'povinné
                sw.WriteLine(outDpnVratPripadyDleIcpe.IcpE)
                sw.WriteLine(outDpnVratPripadyDleIcpe.PriJmeLek)
                sw.WriteLine(outDpnVratPripadyDleIcpe.NazOrd)
                sw.WriteLine(outDpnVratPripadyDleIcpe.Ico)

                'nepovinné
                sw.WriteLine(outDpnVratPripadyDleIcpe.VarSym)
                sw.WriteLine(outDpnVratPripadyDleIcpe.CisCer)
                sw.WriteLine(outDpnVratPripadyDleIcpe.IdDatSchr)
                sw.WriteLine(outDpnVratPripadyDleIcpe.BezPodani)

                'nepovinné
                sw.WriteLine(outDpnVratPripadyDleIcpe.Strankovani.Start)
                sw.WriteLine(outDpnVratPripadyDleIcpe.Strankovani.Pocet)
                sw.WriteLine(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut)
                sw.WriteLine(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Vzestupne)

                sw.Close()

            End Using

            Return True

        Catch ex As Exception
            ' A False result here makes Generace_DpnVratPripadyDleIcpe fail, so the entry point
            ' never reads a half-written file.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnVratPripadyDleIcpe_do_TMP")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Reads the fields back in the order the writer used, with the same Encoding.Default, so
    ''' characters round-trip between the two.
    ''' </summary>
    Private Shared Function Nacteni_DpnVratPripadyDleIcpe(ByRef outDpnVratPripadyDleIcpe As TypDpnVratPripadyDleIcpe) As Boolean


        Try


            Using sr As New StreamReader(GCestaTemp & "DpnVratPripadyDleIcpe.tmp", System.Text.Encoding.Default)

                ' Each field is read only while Peek shows more data. If the file ends early, for
                ' example after 12 lines, BezPodani and the paging fields keep whatever values
                ' they already had.
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.CertSn = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.SuklSn = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.VerzeSluzby = sr.ReadLine

                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.DuvodUcel = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.Popis = sr.ReadLine

                'povinné
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.IcpE = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.PriJmeLek = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.NazOrd = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.Ico = sr.ReadLine

                'nepovinné
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.VarSym = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.CisCer = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.IdDatSchr = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.BezPodani = sr.ReadLine

                'nepovinné
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.Strankovani.Start = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.Strankovani.Pocet = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut = sr.ReadLine
                If sr.Peek >= 0 Then outDpnVratPripadyDleIcpe.Strankovani.Trideni.Vzestupne = sr.ReadLine

                sr.Close()

            End Using

            Return True

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnVratPripadyDleIcpe")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Runs the preparation chain: fill, check, write. The first step that fails ends the chain
    ''' with False.
    ''' </summary>
    Private Shared Function Generace_DpnVratPripadyDleIcpe(ByRef outDpnVratPripadyDleIcpe As TypDpnVratPripadyDleIcpe) As Boolean

        Try


            ' When ZVb6 is set, nothing is filled, checked or written and True is returned. The
            ' caller then goes on to read whatever DpnVratPripadyDleIcpe.tmp is already present.
            If GlobalParams.ZVb6 Then
                Return True
            End If

            'minimální počet povinných údajů
            If Vzorove_Naplneni_DpnVratPripadyDleIcpe(outDpnVratPripadyDleIcpe) Then
                If Kontrola_Naplneni_DpnVratPripadyDleIcpe(outDpnVratPripadyDleIcpe) Then
                    If Zapis_DpnVratPripadyDleIcpe_do_TMP(outDpnVratPripadyDleIcpe) Then

                        Return True

                    End If
                End If
            End If

            Return False

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnVratPripadyDleIcpe")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Public entry point for this lookup. It reports problems only through the error log, not
    ''' through a return value.
    ''' </summary>
    Public Shared Sub DpnVratPripadyDleIcpe()


        Try

            ' After a successful read, the fields of this object come from the file rather than
            ' from what Generace put in memory. In ZVb6 mode, the file is their only source.
            Dim fDpnVratPripadyDleIcpe As New TypDpnVratPripadyDleIcpe

            'Je zapotřebí, aby byl smazán soubor 
            'Answer.tmp z předchozího běhu konzole
            If File_Kill(GCestaTemp & "Answer.tmp") Then

                ' Kontrola and Zapis log their own failures, so no further message is written here
                ' when generation fails.
                If Generace_DpnVratPripadyDleIcpe(fDpnVratPripadyDleIcpe) Then

                    'načítací část
                    If File_Exists(GCestaTemp & "DpnVratPripadyDleIcpe.tmp") Then

                        ' The values read back are not validated again before
                        ' DpnVratPripadyDleIcpe_CSSZ receives them.
                        If Nacteni_DpnVratPripadyDleIcpe(fDpnVratPripadyDleIcpe) Then
                            DpnVratPripadyDleIcpe_CSSZ(fDpnVratPripadyDleIcpe)
                        End If

                    Else
                        ' This can happen in ZVb6 mode, where Generace returns True without
                        ' writing the file.
                        Zapis_Chyby_do_Answer_TMP(
                             "Nebyl nalezen vstupní soubor:  'DpnVratPripadyDleIcpe.tmp' !", "DpnVratPripadyDleIcpe")

                    End If

                End If

            Else
                    ' If the old Answer.tmp cannot be removed, generation and sending are skipped
                    ' entirely.
                    Zapis_Chyby_do_Answer_TMP(
                    "Nepodařilo se vymazat soubor:  'Answer.tmp' !", "DpnVratPripadyDleIcpe")

            End If

        Catch ex As Exception

            Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratPripadyDleIcpe")

        End Try

    End Sub

    ''' <summary>
    ''' Maps the lookup record by birth number onto the generated request type. It returns Nothing
    ''' after logging any exception, so callers must check for Nothing before sending.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratPripadyDleRc(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc) As DpnVratPripady.IkreDpnVratPripadyDleRcType

        Dim lIkreDpnVratPripadyDleRc As New DpnVratPripady.IkreDpnVratPripadyDleRcType

        Try

            With lIkreDpnVratPripadyDleRc

                .verzeSluzby = outDpnVratPripadyDleRc.VerzeSluzby

                ' The header is built with a fixed service code, B2B input and output channels and
                ' a PZS client type. The optional texts are copied only when Je_Text accepts them,
                ' so empty inputs leave those properties unset.
                .PozadavekHlavicka = New DpnVratPripady.IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka

                    .KodSluzby = "IkreDpnVratPripadyDleRc"

                    .PozadavekInfo = New DpnVratPripady.PozadavekInfoType
                    With .PozadavekInfo
                        ' Formats the current local time in the round-trip "o" format and parses
                        ' it back with CDate to get the request timestamp.
                        .Cas = CDate(Now.ToString("o"))

                        If Je_Text(outDpnVratPripadyDleRc.DuvodUcel) Then
                            .DuvodUcel = outDpnVratPripadyDleRc.DuvodUcel
                        End If
                        If Je_Text(outDpnVratPripadyDleRc.Popis) Then
                            .Popis = outDpnVratPripadyDleRc.Popis
                        End If

                        .VstupniKanalId = DpnVratPripady.KanalIdType.B2B
                        .PozadovanyVystupniKanalId = DpnVratPripady.KanalIdType.B2B

                    End With

                    .KlientInfo = New DpnVratPripady.KlientInfoType
                    With .KlientInfo

                        .TypKlienta = DpnVratPripady.TypKlientaType.PZS

                        ' IcpE is used twice: here as the client identifier, and again below as
                        ' the Icpe search field in PozadavekData.
                        If Je_Text(outDpnVratPripadyDleRc.IcpE) Then
                            .KlientId = outDpnVratPripadyDleRc.IcpE
                        End If

                        If Je_Text(outDpnVratPripadyDleRc.PriJmeLek) Then
                            .JmenoUzivatele = outDpnVratPripadyDleRc.PriJmeLek
                        End If

                        .OrganizaceInfo = New DpnVratPripady.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo

                            If Je_Text(outDpnVratPripadyDleRc.NazOrd) Then
                                .NazevOrganizace = outDpnVratPripadyDleRc.NazOrd
                            End If

                            If Je_Text(outDpnVratPripadyDleRc.Ico) Then
                                .ICO = outDpnVratPripadyDleRc.Ico
                            End If

                            If Je_Text(outDpnVratPripadyDleRc.VarSym) Then
                                .VariabilniSymbol = outDpnVratPripadyDleRc.VarSym
                            End If

                            If Je_Text(outDpnVratPripadyDleRc.CisCer) Then
                                .CisloCertifikatu = outDpnVratPripadyDleRc.CisCer
                            End If

                        End With

                        If Je_Text(outDpnVratPripadyDleRc.IdDatSchr) Then
                            .IdentifikatorDatoveSchranky = outDpnVratPripadyDleRc.IdDatSchr
                        End If

                    End With

                End With

                .PozadavekData = New DpnVratPripady.IkrDpnVratPripadyDleRcVstupDataType
                With .PozadavekData

                    If Je_Text(outDpnVratPripadyDleRc.IcpE) Then
                        .Icpe = outDpnVratPripadyDleRc.IcpE
                    End If

                    If Je_Text(outDpnVratPripadyDleRc.Rc) Then
                        .RodneCislo = outDpnVratPripadyDleRc.Rc
                    End If

                    ' Only "0" or "1" set BezPodani together with BezPodaniSpecified. Any other
                    ' value leaves Specified False, which by the usual generated-proxy convention
                    ' leaves the element out of the request.
                    If outDpnVratPripadyDleRc.BezPodani = "0" Then
                        .BezPodani = False
                        .BezPodaniSpecified = True
                    ElseIf outDpnVratPripadyDleRc.BezPodani = "1" Then
                        .BezPodani = True
                        .BezPodaniSpecified = True
                    End If

                    ' Paging is fixed here as well, regardless of the Start and Pocet values in
                    ' the input record.
                    .Strankovani = New DpnVratPripady.StrankovaniType
                    With .Strankovani

                        .Start = "1"
                        .Pocet = "1000000"

                        .Trideni = New DpnVratPripady.TrideniType
                        With .Trideni

                            ' Converts the numeric sort code into the attribute name the service
                            ' expects. For example, "5" becomes RodneCislo, and "", "0" or "12"
                            ' fall to Case Else.
                            Select Case outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut
                                Case "1"
                                    .Atribut = "CisloRozhodnuti"
                                Case "2"
                                    .Atribut = "Icpe"
                                Case "3"
                                    .Atribut = "NazevPzs"
                                Case "4"
                                    .Atribut = "JmenoLekare"
                                Case "5"
                                    .Atribut = "RodneCislo"
                                Case "6"
                                    .Atribut = "Jmeno"
                                Case "7"
                                    .Atribut = "Prijmeni"
                                Case "8"
                                    .Atribut = "DatumVystaveni"
                                Case "9"
                                    .Atribut = "DatumPotvrzeniTrvani"
                                Case "10"
                                    .Atribut = "DatumUkonceni"
                                Case "11"
                                    .Atribut = "StavPripadu"
                                ' This is the same attribute as code "8", so an empty or unknown
                                ' code sorts by issue date, matching the default that Kontrola
                                ' sets for the IČPE request.
                                Case Else
                                    .Atribut = "DatumVystaveni"

                            End Select

                            ' Only "1" gives ascending order. "0", any other text, and an empty
                            ' value all give descending order (False).
                            If Je_Text(outDpnVratPripadyDleRc.Strankovani.Trideni.Vzestupne) Then

                                If outDpnVratPripadyDleRc.Strankovani.Trideni.Vzestupne = "0" Then
                                    .Vzestupne = False
                                ElseIf outDpnVratPripadyDleRc.Strankovani.Trideni.Vzestupne = "1" Then
                                    .Vzestupne = True
                                Else
                                    .Vzestupne = False
                                End If

                            Else
                                .Vzestupne = False
                            End If

                        End With

                    End With

                End With

            End With

            Return lIkreDpnVratPripadyDleRc

        Catch ex As Exception

            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratPripadyDleRc")
            ' Returning Nothing rather than a partly filled object means the caller can tell
            ' failure apart from a request with empty optional fields.
            Return Nothing


        End Try

    End Function

End Class
End Namespace
