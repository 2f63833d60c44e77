' Prepares the parameters held in TypDpnVratPripadyDleRc, round-trips them through
' DpnVratPripadyDleRc.tmp in the temp folder, and builds the service request object from them.
' DpnVratPripadyDleRc is the entry point. It clears Answer.tmp, lets Generace_DpnVratPripadyDleRc
' fill, check and write the parameters, then reads the file back with Nacteni_DpnVratPripadyDleRc
' and passes the structure to DpnVratPripadyDleRc_CSSZ. The writer and reader share a fixed
' 18-line layout, so their field order must always change together. The methods shown report
' errors through Zapis_Chyby_do_Answer_TMP with their own name and stop the chain by returning
' False or exiting.
Imports MelvoVan.DpnVratPripady

Namespace Dpn
Partial Public Class ClassDpnVratPripady

#Region "DpnVratPripadyDleRc  ============================================================================================================"


    ''' <summary>
    ''' Checks mandatory fields first, then optional ones, and stops at the first failure. It also
    ''' normalises the paging and sort fields in place, which is why the structure is passed ByRef.
    ''' The message collected in mess is written once by the Finally block, so each Return False
    ''' path only needs to set it.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnVratPripadyDleRc(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc) As Boolean
        Dim mess As String = ""
        Try
            'kontrola povinnych
            If Not Common.ClassFce.Je_Text(outDpnVratPripadyDleRc.SuklSn) Then
                mess = "Schází sériové číslo SÚKL certifikátu."
                Return False
            End If
            If Not Common.ClassFce.Je_Text(outDpnVratPripadyDleRc.VerzeSluzby) Then
                mess = "Schází číslo verze skužby. (1.0.0)"
                Return False
            End If
            ' And does not short-circuit, so both tests run. Len returns 0 for a Nothing string,
            ' so an unfilled value cannot pass the length test. For example, "1234567" is all
            ' digits but has length 7, so it is rejected.
            If Not (Common.ClassFce.Vsechno_Cislice(outDpnVratPripadyDleRc.IcpE) And Len(outDpnVratPripadyDleRc.IcpE) = 8) Then
                mess = "Chybně zadaný kód IČPE (8 číslic)."
                Return False
            End If
            If Not Common.ClassFce.Je_Text(outDpnVratPripadyDleRc.PriJmeLek) Then
                mess = "Schází příjmení a jméno lékaře."
                Return False
            End If
            If Not Common.ClassFce.Je_Text(outDpnVratPripadyDleRc.NazOrd) Then
                mess = "Schází název organizace."
                Return False
            End If
            ' Same eight-digit rule as IcpE, serving as both the presence check and the format
            ' check.
            If Not (Common.ClassFce.Vsechno_Cislice(outDpnVratPripadyDleRc.Ico) And Len(outDpnVratPripadyDleRc.Ico) = 8) Then
                mess = "Schází nebo chybně zadané IČO (8 číslic)."
                Return False
            End If
            'kontrola nepovinnych
            If Common.ClassFce.Je_Text(outDpnVratPripadyDleRc.BezPodani) Then
                If Not (outDpnVratPripadyDleRc.BezPodani = "0" Or outDpnVratPripadyDleRc.BezPodani = "1") Then
                    mess = "Chybně zadané Bezpodani (0/1 nebo prázdno)."
                    Return False
                End If
            End If
            ' Rc is mandatory even though it comes after the optional check.
            If Not Common.ClassFce.Je_Text(outDpnVratPripadyDleRc.Rc) Then
                mess = "Schází rodné číslo pacienta."
                Return False
            End If

            ' Start and Pocet are overwritten regardless of input, so anything the caller set is
            ' discarded. The request always asks for one page starting at 1 with up to 1000000
            ' items.
            With outDpnVratPripadyDleRc.Strankovani
                .Start = "1"
                .Pocet = "1000000"
                With .Trideni
                    ' A filled Atribut must literally equal one of the strings "1" to "11", so
                    ' "08" or " 8" fail. An empty value defaults to "8", which
                    ' Fill_IkreDpnVratCiziPripadyDleRc maps to DatumVystaveni.
                    If Common.ClassFce.Je_Text(.Atribut) Then
                        If Not (.Atribut = "1" Or .Atribut = "2" Or .Atribut = "3" Or .Atribut = "4" Or .Atribut = "5" _
                          Or .Atribut = "6" Or .Atribut = "7" Or .Atribut = "8" Or .Atribut = "9" Or .Atribut = "10" Or .Atribut = "11") Then
                            mess = "Chybně zadaný atribut třídění (1-11)"
                            Return False
                        End If
                    Else
                        .Atribut = "8"
                    End If
                    ' Any value other than "1" becomes "0"; for example "", "true" and "2" all end
                    ' as "0". This leaves only the two values the request builder distinguishes.
                    If Not .Vzestupne = "1" Then .Vzestupne = "0"
                End With
            End With
            Return True

        Catch ex As System.Exception
            mess = ex.Message
            Return False
        Finally
            ' Runs after every Return and after the Catch, so a failed check or an exception
            ' writes exactly one error entry. A successful run leaves mess empty and writes
            ' nothing.
            If Common.ClassFce.Je_Text(mess) Then Common.ClassFce.Zapis_Chyby_do_Answer_TMP(mess, "Kontrola_Naplneni_DpnVratPripadyDleRc")
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------------------------------
    Private Shared Function Zapis_DpnVratPripadyDleRc_do_TMP(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc) As Boolean
        Try
            ' False means overwrite rather than append. The reader opens the file with the same
            ' Encoding.Default, so both sides must keep matching encodings.
            Using sw As New IO.StreamWriter(Common.ClassDekl.GCestaTemp & "DpnVratPripadyDleRc.tmp", False, System.Text.Encoding.Default)
                sw.WriteLine(outDpnVratPripadyDleRc.CertSn)
                sw.WriteLine(outDpnVratPripadyDleRc.SuklSn)
                sw.WriteLine(outDpnVratPripadyDleRc.VerzeSluzby)
                sw.WriteLine(outDpnVratPripadyDleRc.DuvodUcel)
                sw.WriteLine(outDpnVratPripadyDleRc.Popis)

                sw.WriteLine(outDpnVratPripadyDleRc.IcpE)
                sw.WriteLine(outDpnVratPripadyDleRc.PriJmeLek)
                sw.WriteLine(outDpnVratPripadyDleRc.NazOrd)
                sw.WriteLine(outDpnVratPripadyDleRc.Ico)
                sw.WriteLine(outDpnVratPripadyDleRc.VarSym)

                sw.WriteLine(outDpnVratPripadyDleRc.CisCer)
                sw.WriteLine(outDpnVratPripadyDleRc.IdDatSchr)
                sw.WriteLine(outDpnVratPripadyDleRc.BezPodani)
                sw.WriteLine(outDpnVratPripadyDleRc.Rc)

                sw.WriteLine(outDpnVratPripadyDleRc.Strankovani.Start)
                sw.WriteLine(outDpnVratPripadyDleRc.Strankovani.Pocet)
                sw.WriteLine(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut)
                sw.WriteLine(outDpnVratPripadyDleRc.Strankovani.Trideni.Vzestupne)
                sw.Close()
            End Using
            Return True

        Catch ex As System.Exception
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnVratPripadyDleRc_do_TMP")
            Return False
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------------------------------
    Private Shared Function Nacteni_DpnVratPripadyDleRc(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc) As Boolean
        Try
            ' A missing file raises an exception that is logged below. DpnVratPripadyDleRc checks
            ' that the file exists before calling this.
            Using sr As New IO.StreamReader(Common.ClassDekl.GCestaTemp & "DpnVratPripadyDleRc.tmp", System.Text.Encoding.Default)
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.CertSn = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.SuklSn = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.VerzeSluzby = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.DuvodUcel = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.Popis = sr.ReadLine()

                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.IcpE = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.PriJmeLek = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.NazOrd = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.Ico = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.VarSym = sr.ReadLine()

                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.CisCer = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.IdDatSchr = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.BezPodani = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.Rc = sr.ReadLine()

                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.Strankovani.Start = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.Strankovani.Pocet = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut = sr.ReadLine()
                If Not sr.Peek() < 0 Then outDpnVratPripadyDleRc.Strankovani.Trideni.Vzestupne = sr.ReadLine()
                sr.Close()
            End Using
            Return True
        Catch ex As System.Exception
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnVratPripadyDleRc")
            Return False
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------------------------------
    Private Shared Function Generace_DpnVratPripadyDleRc(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc) As Boolean
        Try
            ' When ZVb6 is set, nothing is generated or validated, so DpnVratPripadyDleRc.tmp must
            ' already exist and is read back exactly as found.
            If Common.GlobalParams.ZVb6 Then Return True

            If Not Vzorove_Naplneni_DpnVratPripadyDleRc(outDpnVratPripadyDleRc) Then Return False
            If Not Kontrola_Naplneni_DpnVratPripadyDleRc(outDpnVratPripadyDleRc) Then Return False
            If Not Zapis_DpnVratPripadyDleRc_do_TMP(outDpnVratPripadyDleRc) Then Return False
            Return True
        Catch ex As Exception
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnVratPripadyDleRc")
            Return False
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------------------------------
    Public Shared Sub DpnVratPripadyDleRc()
        Try
            Dim outDpnVratPripadyDleRc As New TypDpnVratPripadyDleRc
            ' Answer.tmp is removed first so that this call's answer and error messages do not mix
            ' with those of an earlier run. If deletion fails, the error is logged and the call
            ' stops.
            If Not Common.ClassFce.File_Kill(Common.ClassDekl.GCestaTemp & "Answer.tmp") Then
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "DpnVratPripadyDleRc")
                Exit Sub
            End If
            If Not Generace_DpnVratPripadyDleRc(outDpnVratPripadyDleRc) Then Exit Sub
            ' This check matters in ZVb6 mode, where Generace_DpnVratPripadyDleRc returns True
            ' without writing the file.
            If Not Common.ClassFce.File_Exists(Common.ClassDekl.GCestaTemp & "DpnVratPripadyDleRc.tmp") Then
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVratPripadyDleRc.tmp' !", "DpnVratPripadyDleRc")
                Exit Sub
            End If
            If Not Nacteni_DpnVratPripadyDleRc(outDpnVratPripadyDleRc) Then Exit Sub
            DpnVratPripadyDleRc_CSSZ(outDpnVratPripadyDleRc)
        Catch ex As Exception
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratPripadyDleRc")
        End Try
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------
    Private Shared Function Fill_IkreDpnVratCiziPripadyDleRc(ByRef outDpnVratCiziPripadyDleRc As TypDpnVratPripadyDleRc) As IkreDpnVratCiziPripadyDleRcType
        Dim R As New IkreDpnVratCiziPripadyDleRcType
        Try
            With R
                .verzeSluzby = outDpnVratCiziPripadyDleRc.VerzeSluzby
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratCiziPripadyDleRc"
                    .PozadavekInfo = New PozadavekInfoType
                    With .PozadavekInfo
                        ' The "o" format gives a round-trip ISO 8601 local timestamp with
                        ' fractional seconds and the UTC offset.
                        .Cas = Now.ToString("o")
                        If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.DuvodUcel) Then .DuvodUcel = outDpnVratCiziPripadyDleRc.DuvodUcel
                        If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.Popis) Then .Popis = outDpnVratCiziPripadyDleRc.Popis
                        .VstupniKanalId = KanalIdType.B2B
                        .PozadovanyVystupniKanalId = KanalIdType.B2B
                    End With
                    .KlientInfo = New KlientInfoType
                    With .KlientInfo
                        .TypKlienta = TypKlientaType.PZS
                        ' IcpE is used twice: as the client identifier here and as Icpe in the
                        ' request data below.
                        If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.IcpE) Then .KlientId = outDpnVratCiziPripadyDleRc.IcpE
                        If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.PriJmeLek) Then .JmenoUzivatele = outDpnVratCiziPripadyDleRc.PriJmeLek
                        .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.NazOrd) Then .NazevOrganizace = outDpnVratCiziPripadyDleRc.NazOrd
                            If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.Ico) Then .ICO = outDpnVratCiziPripadyDleRc.Ico
                            If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.VarSym) Then .VariabilniSymbol = outDpnVratCiziPripadyDleRc.VarSym
                            If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.CisCer) Then .CisloCertifikatu = outDpnVratCiziPripadyDleRc.CisCer
                        End With
                        If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.IdDatSchr) Then .IdentifikatorDatoveSchranky = outDpnVratCiziPripadyDleRc.IdDatSchr
                    End With
                End With
                .PozadavekData = New IkrDpnVratCiziPripadyDleRcVstupDataType
                With .PozadavekData
                    If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.IcpE) Then .Icpe = outDpnVratCiziPripadyDleRc.IcpE
                    If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.Rc) Then .RodneCislo = outDpnVratCiziPripadyDleRc.Rc
                    .Strankovani = New StrankovaniType
                    With .Strankovani
                        ' Paging is fixed here again, independent of the Strankovani values in the
                        ' structure.
                        .Start = "1"
                        .Pocet = "1000000"
                        .Trideni = New TrideniType
                        With .Trideni
                            ' Maps the numeric codes accepted by
                            ' Kontrola_Naplneni_DpnVratPripadyDleRc to attribute names. Any other
                            ' value falls back to DatumVystaveni, the same result as code "8".
                            ' This includes an empty value from a file read in ZVb6 mode.
                            Select Case outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut
                                Case "1" : .Atribut = "CisloRozhodnuti"
                                Case "2" : .Atribut = "Icpe"
                                Case "3" : .Atribut = "NazevPzs"
                                Case "4" : .Atribut = "JmenoLekare"
                                Case "5" : .Atribut = "RodneCislo"
                                Case "6" : .Atribut = "Jmeno"
                                Case "7" : .Atribut = "Prijmeni"
                                Case "8" : .Atribut = "DatumVystaveni"
                                Case "9" : .Atribut = "DatumPotvrzeniTrvani"
                                Case "10" : .Atribut = "DatumUkonceni"
                                Case "11" : .Atribut = "StavPripadu"
                                Case Else
                                    .Atribut = "DatumVystaveni"
                            End Select
                            ' Only "1" produces an ascending sort. "0", an empty value and
                            ' anything else all give False.
                            If Common.ClassFce.Je_Text(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Vzestupne) Then
                                If outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Vzestupne = "0" Then
                                    .Vzestupne = False
                                ElseIf outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Vzestupne = "1" Then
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
            Return R
        Catch ex As System.Exception
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratCiziPripadyDleRc")
            Return Nothing
        End Try
    End Function

#End Region

End Class
End Namespace
