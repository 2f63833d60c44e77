' Builds a request record of type TypDpnVratPripadDleCislaRozhodnuti, saves it to
' DpnVratPripadDleCr.tmp, reads it back and passes it to DpnVratPripadDleCislaRozhodnuti_CSSZ; it
' also turns such a record into an IkreDpnVratCiziPripadDleCislaRozhodnutiType request object. The
' public sub runs the steps in order: clear Answer.tmp, generate the file (fill, check, write)
' unless GlobalParams.ZVb6 is set, then load the file into the same record. The writer and the
' reader rely on one shared line order. Errors at each stage are not thrown but written to
' Answer.tmp through Zapis_Chyby_do_Answer_TMP. The failing stage returns False, so none of the
' later stages run.
Imports System.IO

Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce

Namespace Dpn
Partial Public Class ClassDpnVratPripady

    ''' <summary>
    ''' Checks the required fields in order and stops at the first one that fails, keeping its
    ''' message in ZprChyba. CertSn, DuvodUcel, Popis, VarSym, CisCer and IdDatSchr are not checked.
    ''' The result is True only when every check passes.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnVratPripadDleCislaRozhodnuti(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti) As Boolean
        Dim ZprChyba As String = ""
        Try
            If Not Je_Text(outDpnVratPripadDleCislaRozhodnuti.SuklSn) Then
                ZprChyba = "Schází sériové číslo SÚKL certifikátu."
                Return False
            End If

            If Not Je_Text(outDpnVratPripadDleCislaRozhodnuti.VerzeSluzby) Then
                ZprChyba = "Schází číslo verze skužby. (1.0.0)"
                Return False
            End If

            ' And does not short-circuit, so both sides are always evaluated. The value passes
            ' only if it has exactly 8 characters and all of them satisfy Vsechno_Cislice. For
            ' example, "12345678" passes and "1234567" fails on length.
            If Not (Vsechno_Cislice(outDpnVratPripadDleCislaRozhodnuti.IcpE) And Len(outDpnVratPripadDleCislaRozhodnuti.IcpE) = 8) Then
                ZprChyba = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                Return False
            End If

            ' The format is decided by Test_CislaRozhodnuti; the message only describes it for the
            ' user.
            If Not Test_CislaRozhodnuti(MyStr(outDpnVratPripadDleCislaRozhodnuti.CisloRozh, True)) Then
                ZprChyba = "Chybně zadané číslo rozhodnutí (18 číslic nebo 1 písmeno E-Z vyjma K + 7 číslic)."
                Return False
            End If

            If Not Je_Text(outDpnVratPripadDleCislaRozhodnuti.PriJmeLek) Then
                ZprChyba = "Schází příjmení a jméno lékaře."
                Return False
            End If

            If Not Je_Text(outDpnVratPripadDleCislaRozhodnuti.NazOrd) Then
                ZprChyba = "Schází název organizace."
                Return False
            End If

            If Not (Vsechno_Cislice(outDpnVratPripadDleCislaRozhodnuti.Ico) And Len(outDpnVratPripadDleCislaRozhodnuti.Ico) = 8) Then
                ZprChyba = "Schází nebo chybně zadané IČO (8 číslic)."
                Return False
            End If

            ' An empty BezPodani is accepted. A non-empty value must be exactly "0" or "1", so "
            ' 1" or "true" is rejected.
            If Je_Text(outDpnVratPripadDleCislaRozhodnuti.BezPodani) Then
                If Not (outDpnVratPripadDleCislaRozhodnuti.BezPodani = "0" Or outDpnVratPripadDleCislaRozhodnuti.BezPodani = "1") Then
                    ZprChyba = "Chybně zadané Bezpodani (0/1 nebo prázdno)."
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            ' An unexpected exception also produces False, and its message becomes the one that
            ' gets logged.
            ZprChyba = ex.Message
            Return False
        Finally
            ' Finally runs after each Return above, so the message set just before a failing
            ' Return is logged once. On success ZprChyba stays empty and nothing is written.
            If Je_Text(ZprChyba) Then Zapis_Chyby_do_Answer_TMP(ZprChyba, "Kontrola_Naplneni_DpnVratPripadDleCislaRozhodnuti")
        End Try
    End Function

    ''' <summary>
    ''' Writes 14 fields, one per line, in the fixed order that
    ''' Nacteni_DpnVratPripadDleCislaRozhodnuti reads them. A Nothing field becomes an empty line,
    ''' so later fields keep their positions. Any change to the field list must be made in both
    ''' methods.
    ''' </summary>
    Private Shared Function Zapis_DpnVratPripadDleCislaRozhodnuti_do_TMP(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti) As Boolean
        Try
            ' Passing False overwrites any earlier file instead of appending to it. The system
            ' default ANSI code page matches the reader. GCestaTemp is joined by plain
            ' concatenation, so it must already end with a path separator.
            Using sw As StreamWriter = New StreamWriter(GCestaTemp & "DpnVratPripadDleCr.tmp", False, System.Text.Encoding.Default)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.CertSn)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.SuklSn)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.VerzeSluzby)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.DuvodUcel)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.Popis)

                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.IcpE)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.CisloRozh)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.PriJmeLek)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.NazOrd)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.Ico)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.VarSym)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.CisCer)
                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.IdDatSchr)

                sw.WriteLine(outDpnVratPripadDleCislaRozhodnuti.BezPodani)
                sw.Close()
            End Using
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnVratPripadDleCislaRozhodnuti_do_TMP")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the lines back by position into the record, so each field must stay on a single line.
    ''' Each read is guarded by Peek, so a short file stops filling early and the remaining fields
    ''' keep their previous values. For example, a 5-line file sets CertSn through Popis only.
    ''' Nothing read here is passed through Kontrola_Naplneni_DpnVratPripadDleCislaRozhodnuti.
    ''' </summary>
    Private Shared Function Nacteni_DpnVratPripadDleCislaRozhodnuti(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti) As Boolean
        Try
            ' The encoding must match the writer's, or non-ASCII letters in names would be decoded
            ' differently.
            Using sr As StreamReader = New StreamReader(GCestaTemp & "DpnVratPripadDleCr.tmp", System.Text.Encoding.Default)
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.CertSn = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.SuklSn = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.VerzeSluzby = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.DuvodUcel = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.Popis = sr.ReadLine()

                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.IcpE = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.CisloRozh = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.PriJmeLek = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.NazOrd = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.Ico = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.VarSym = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.CisCer = sr.ReadLine()
                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.IdDatSchr = sr.ReadLine()

                If sr.Peek() >= 0 Then outDpnVratPripadDleCislaRozhodnuti.BezPodani = sr.ReadLine()

                sr.Close()
            End Using
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnVratPripadDleCislaRozhodnuti")
            Return False
        End Try
    End Function

    Private Shared Function Generace_DpnVratPripadDleCislaRozhodnuti(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti) As Boolean
        Try
            ' When GlobalParams.ZVb6 is set, nothing is filled or written and True is returned.
            ' The caller then reads whatever DpnVratPripadDleCr.tmp already contains.
            If GlobalParams.ZVb6 Then Return True

            ' Each step runs only if the previous one returned True. The check and write steps log
            ' their own errors, so only False is returned here.
            If Vzorove_Naplneni_DpnVratPripadDleCislaRozhodnuti(outDpnVratPripadDleCislaRozhodnuti) Then
                If Kontrola_Naplneni_DpnVratPripadDleCislaRozhodnuti(outDpnVratPripadDleCislaRozhodnuti) Then
                    If Zapis_DpnVratPripadDleCislaRozhodnuti_do_TMP(outDpnVratPripadDleCislaRozhodnuti) Then
                        Return True
                    End If
                End If
            End If
            Return False
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnVratPripadDleCislaRozhodnuti")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This is the public entry point. It runs generation, the existence check and loading in
    ''' order, and calls DpnVratPripadDleCislaRozhodnuti_CSSZ only when all of them succeed. Every
    ''' failure ends up in Answer.tmp.
    ''' </summary>
    Public Shared Sub DpnVratPripadDleCislaRozhodnuti()
        Try
            ' The record starts as Nothing and is passed ByRef, so the generation and loading
            ' steps can fill it in.
            Dim DpnVratPripadDleCislaRozhodnutiTMPData As TypDpnVratPripadDleCislaRozhodnuti = Nothing

            ' Answer.tmp is deleted before anything else. If the delete fails, no request is
            ' attempted and only that error is recorded.
            If File_Kill(GCestaTemp & "Answer.tmp") Then
                If Generace_DpnVratPripadDleCislaRozhodnuti(DpnVratPripadDleCislaRozhodnutiTMPData) Then
                    ' The file is checked for even after generation succeeds, which matters in
                    ' ZVb6 mode, where generation does not write it.
                    If File_Exists(GCestaTemp & "DpnVratPripadDleCr.tmp") Then
                        ' Loading overwrites the record's fields with the file's contents. After
                        ' normal generation, the record passed on is therefore the copy read back
                        ' from the file.
                        If Nacteni_DpnVratPripadDleCislaRozhodnuti(DpnVratPripadDleCislaRozhodnutiTMPData) Then
                            '-------------------------------------------------------------------------------------
                            DpnVratPripadDleCislaRozhodnuti_CSSZ(DpnVratPripadDleCislaRozhodnutiTMPData)
                            '-------------------------------------------------------------------------------------
                        End If
                    Else
                        Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVratPripadDleCr.tmp' !", "DpnVratPripadDleCislaRozhodnuti")
                    End If
                End If
            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "DpnVratPripadDleCislaRozhodnuti")
            End If
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratPripadDleCislaRozhodnuti")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the service request object from the record and only reads the parameter. The header
    ''' gets a fixed service code, a timestamp, the channels and the client identity. The data part
    ''' gets the decision number and IcpE.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratCiziPripadDleCislaRozhodnuti(ByRef outDpnVratCiziPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti) As DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiType
        Dim dpnVratCiziPripadType As New DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiType
        Try
            With dpnVratCiziPripadType
                .verzeSluzby = outDpnVratCiziPripadDleCislaRozhodnuti.VerzeSluzby

                ' HLAVICKA (PozadavekHlavicka)
                .PozadavekHlavicka = New DpnVratPripady.IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratCiziPripadDleCislaRozhodnuti"
                    ' Zápis požadavku
                    .PozadavekInfo = New DpnVratPripady.PozadavekInfoType
                    With .PozadavekInfo
                        ' Formats the current local time in round-trip ("o") form and converts it
                        ' back with CDate to get the Date for Cas.
                        .Cas = CDate(Now.ToString("o")) ' Dnešní datum

                        ' Účel požadavku
                        If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.DuvodUcel) Then
                            ' Optional text fields are copied only when Je_Text is True, so a
                            ' blank value leaves the property unassigned instead of sending an
                            ' empty string.
                            .DuvodUcel = outDpnVratCiziPripadDleCislaRozhodnuti.DuvodUcel
                        End If
                        ' Popis požadavku
                        If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.Popis) Then
                            .Popis = outDpnVratCiziPripadDleCislaRozhodnuti.Popis
                        End If
                        'nevytvářet - .PopisVysledku = ? 'Pouze pro výstup

                        ' Kanály komunikace
                        '   (nevyplňovat pro vlastní klienty = zprostředkovatele)
                        .VstupniKanalId = DpnVratPripady.KanalIdType.B2B
                        ' Both the input and the requested output channel are fixed to B2B.
                        .PozadovanyVystupniKanalId = DpnVratPripady.KanalIdType.B2B
                        ' nevytvářet - .KanalVystupu = ? 'Pouze pro výstup
                    End With

                    ' Identifikace volajícího systému (klienta)
                    .KlientInfo = New DpnVratPripady.KlientInfoType
                    With .KlientInfo
                        ' The client type is fixed to PZS. KlientId takes IcpE, which is the same
                        ' value later sent as PozadavekData.Icpe.
                        .TypKlienta = DpnVratPripady.TypKlientaType.PZS

                        'VYPLNIT - vyplňuje se vždy (IcpE)
                        If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.IcpE) Then
                            .KlientId = outDpnVratCiziPripadDleCislaRozhodnuti.IcpE
                        End If
                        ' Transakce z pohledu institucionálního klienta
                        '   z pohledu koncového uživatele tohoto klienta, který k němu přistupuje
                        If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.PriJmeLek) Then
                            .JmenoUzivatele = outDpnVratCiziPripadDleCislaRozhodnuti.PriJmeLek
                        End If

                        ' OrganizaceInfo is always created, even when all four of its source
                        ' fields are blank.
                        .OrganizaceInfo = New DpnVratPripady.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            'VYPLNIT
                            If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.NazOrd) Then
                                .NazevOrganizace = outDpnVratCiziPripadDleCislaRozhodnuti.NazOrd
                            End If
                            'VYPLNIT
                            If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.Ico) Then
                                .ICO = outDpnVratCiziPripadDleCislaRozhodnuti.Ico
                            End If
                            If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.VarSym) Then
                                .VariabilniSymbol = outDpnVratCiziPripadDleCislaRozhodnuti.VarSym
                            End If
                            If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.CisCer) Then
                                .CisloCertifikatu = outDpnVratCiziPripadDleCislaRozhodnuti.CisCer
                            End If

                        End With

                        ' nevytvářet - PlatnyObdobi? 'není pro transakční služby
                        ' Identifikitátor datové schránky organizace klienta
                        If Je_Text(outDpnVratCiziPripadDleCislaRozhodnuti.IdDatSchr) Then
                            .IdentifikatorDatoveSchranky = outDpnVratCiziPripadDleCislaRozhodnuti.IdDatSchr
                        End If
                    End With
                End With

                ' DATA
                .PozadavekData = New DpnVratPripady.IkrDpnVratCiziPripadDleCislaRozhodnutiVstupDataType
                With .PozadavekData
                    ' CisloRozhodnuti and Icpe are assigned without the Je_Text test, so they are
                    ' sent exactly as the record holds them.
                    .CisloRozhodnuti = outDpnVratCiziPripadDleCislaRozhodnuti.CisloRozh
                    .Icpe = outDpnVratCiziPripadDleCislaRozhodnuti.IcpE
                End With
            End With
            Return dpnVratCiziPripadType
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratCiziPripadDleCislaRozhodnuti")
            ' After logging, Nothing is returned instead of a partly filled object, so callers
            ' must check for it.
            Return Nothing
        End Try
    End Function

End Class
End Namespace
