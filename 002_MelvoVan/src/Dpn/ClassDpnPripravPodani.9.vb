' Builds three kinds of outgoing request objects for preparing a submission, all from one shared
' input structure, TypDpnPripravPodaniZol. Each Fill_ function copies the same service version,
' request header, office code, insurer code, decision number, insured person, requesting doctor,
' issue date, reason and attachments into its own request type. It then adds only the fields that
' type carries: Fill_IkreDpnPripravPodaniZolusu adds an issue-to-date,
' Fill_IkreDpnPripravPodaniZuspvy adds a from/to date pair, and Fill_IkreDpnPripravPodaniZolusou
' adds nothing more. The header and the insured person come from Fill_PozadavekHlavicka and
' Fill_Pojistenec. Any exception inside a function is logged through Zapis_Chyby_do_Answer_TMP
' with the function's name, and the function then returns Nothing, so callers must check for
' Nothing before using the result.
Imports MelvoVan.DpnPripravPodani

Namespace Dpn
Partial Public Class ClassDpnPripravPodani

    ''' <summary>
    ''' Maps the shared input onto an IkreDpnPripravPodaniZolusuType request. The input is only read
    ''' here, even though it is passed ByRef. Returns the filled object, or Nothing after logging
    ''' when any step throws, for example on an unparsable date.
    ''' </summary>
    Private Shared Function Fill_IkreDpnPripravPodaniZolusu(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol) As IkreDpnPripravPodaniZolusuType
        Dim ikreDpnPripravPodaniZolusType As New IkreDpnPripravPodaniZolusuType

        Try
            With ikreDpnPripravPodaniZolusType

                ' Optional text fields are copied only when Je_Text accepts them. A rejected value
                ' therefore leaves the target property at its default rather than overwriting it,
                ' and the same pattern runs through the whole method.
                If Common.ClassFce.Je_Text(dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby) Then .verzeSluzby = dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                ' The header is whatever Fill_PozadavekHlavicka builds from HlavickaDpn, and it
                ' replaces the instance created on the previous line.
                .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodaniZol.HlavickaDpn)

                .PozadavekData = New IkrDpnPripravPodaniZolusuVstupDataType
                With .PozadavekData

                    .PodaniZolusu = New PodaniZolusuType
                    With .PodaniZolusu

                        ' KodSSZ and, further down, CisloRozhodnuti are copied without a Je_Text
                        ' check, so an empty input value is passed through as it stands instead of
                        ' being left unset.
                        .KodSSZ = dpnPripravPodaniZol.HlavickaDpn.KodSsz

                        ' Translates the insurer code string to the enum. Only the exact strings
                        ' 101 to 105 and 199 match; anything else, including an empty value or a
                        ' padded one such as " 102", falls back to Item101.
                        Select Case dpnPripravPodaniZol.HlavickaDpn.SpravcePoj
                            Case "101" : .SpravcePojisteni = SpravcePojisteniType.Item101
                            Case "102" : .SpravcePojisteni = SpravcePojisteniType.Item102
                            Case "103" : .SpravcePojisteni = SpravcePojisteniType.Item103
                            Case "104" : .SpravcePojisteni = SpravcePojisteniType.Item104
                            Case "105" : .SpravcePojisteni = SpravcePojisteniType.Item105
                            Case "199" : .SpravcePojisteni = SpravcePojisteniType.Item199
                            Case Else : .SpravcePojisteni = SpravcePojisteniType.Item101
                        End Select
                        .CisloRozhodnuti = dpnPripravPodaniZol.HlavickaDpn.CisloRozh

                        .Pojistenec = New PojistenecDpnType
                        ' The insured person block is built by Fill_Pojistenec from the input's
                        ' Pojistenec part, replacing the instance created just above.
                        .Pojistenec = Fill_Pojistenec(dpnPripravPodaniZol.Pojistenec)

                        .LekarZazadal = New LekarType
                        With .LekarZazadal

                            ' Each doctor field is checked on its own. A doctor with only a name
                            ' and an ICZ yields a LekarType whose other three properties stay
                            ' unset.
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs) Then .NazevPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs) Then .IcoPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs) Then .IczPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe) Then .Icpe = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek) Then .JmenoLekare = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek

                        End With

                        ' Convert.ToDateTime parses the text under the current culture. Text it
                        ' cannot parse throws, and the Catch turns that into a logged error and a
                        ' Nothing result for the whole request.
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni) Then
                            .DatumVystaveni = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni)
                            ' Formatting to yyyy-MM-dd and converting back drops the time of day.
                            ' An input that carries 14:30 ends up at midnight of the same day.
                            .DatumVystaveni = CDate(Format(.DatumVystaveni, "yyyy-MM-dd"))
                        End If
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DuvodZadosti) Then .DuvodZadosti = dpnPripravPodaniZol.VstupDataZol.DuvodZadosti

                        ' A count of zero or less skips this block and leaves Priloha unset, so no
                        ' empty array is sent.
                        If Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) > 0 Then
                            ' ReDim takes the upper bound rather than the length. A count of 3
                            ' gives Priloha(2), with indices 0, 1 and 2. The input Priloha array
                            ' must hold at least that many entries, or the index throws and the
                            ' whole method returns Nothing.
                            ReDim .Priloha(Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1)
                            For i As Integer = 0 To Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1
                                .Priloha(i) = New PrilohaZadostiType
                                With .Priloha(i)

                                    ' The numeric kind 0, 1 or 2 picks the enum member. Any other
                                    ' number matches no case and leaves DruhPrilohy as the new
                                    ' PrilohaZadostiType had it.
                                    Select Case Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.Priloha(i).DruhPrilohy)
                                        Case 0
                                            .DruhPrilohy = DruhPrilohyType.LEKARSKA_ZPRAVA
                                        Case 1
                                            .DruhPrilohy = DruhPrilohyType.PROPOUSTECI_ZPRAVA
                                        Case 2
                                            .DruhPrilohy = DruhPrilohyType.JINA
                                    End Select

                                    ' The attachment title and the file name are optional. The
                                    ' file content on the Value line is copied unconditionally,
                                    ' even when it is empty.
                                    If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevPrilohy) Then .Nazev = dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevPrilohy
                                    .Soubor = New PrilohaZadostiTypeSoubor
                                    With .Soubor
                                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevSouboru) Then .nazevSouboru = dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevSouboru
                                        .Value = dpnPripravPodaniZol.VstupDataZol.Priloha(i).ValueSouboru
                                    End With
                                End With
                            Next
                        End If

                        ' Only this request type carries the issue-to-date. It is parsed and
                        ' reduced to a date with no time of day, exactly as DatumVystaveni is
                        ' above.
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumVystaveniKeDni) Then
                            .DatumVystaveniKeDni = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumVystaveniKeDni)
                            .DatumVystaveniKeDni = CDate(Format(.DatumVystaveniKeDni, "yyyy-MM-dd"))
                        End If

                    End With
                End With
            End With

            ' This line is reached only when every step above succeeded, so a partially filled
            ' object is never handed back.
            Return ikreDpnPripravPodaniZolusType

        Catch ex As Exception
            ' The error text and the method name go to Zapis_Chyby_do_Answer_TMP. Returning
            ' Nothing tells the caller the request could not be built.
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniZolusu")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Builds an IkreDpnPripravPodaniZolusouType request with the same steps and rules as
    ''' Fill_IkreDpnPripravPodaniZolusu, except that no issue-to-date is set. Returns Nothing after
    ''' logging if any step throws.
    ''' </summary>
    Private Shared Function Fill_IkreDpnPripravPodaniZolusou(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol) As IkreDpnPripravPodaniZolusouType
        Dim ikreDpnPripravPodaniZolusouType As New IkreDpnPripravPodaniZolusouType

        Try
            With ikreDpnPripravPodaniZolusouType

                ' verzeSluzby and every other optional text field are set only when Je_Text
                ' accepts the input value, as in the first builder.
                If Common.ClassFce.Je_Text(dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby) Then .verzeSluzby = dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodaniZol.HlavickaDpn)

                .PozadavekData = New IkrDpnPripravPodaniZolusouVstupDataType
                With .PozadavekData

                    .PodaniZolusou = New PodaniZolusouType
                    With .PodaniZolusou

                        .KodSSZ = dpnPripravPodaniZol.HlavickaDpn.KodSsz

                        ' This is the same insurer mapping as in the other builders: unknown or
                        ' empty codes become Item101.
                        Select Case dpnPripravPodaniZol.HlavickaDpn.SpravcePoj
                            Case "101" : .SpravcePojisteni = SpravcePojisteniType.Item101
                            Case "102" : .SpravcePojisteni = SpravcePojisteniType.Item102
                            Case "103" : .SpravcePojisteni = SpravcePojisteniType.Item103
                            Case "104" : .SpravcePojisteni = SpravcePojisteniType.Item104
                            Case "105" : .SpravcePojisteni = SpravcePojisteniType.Item105
                            Case "199" : .SpravcePojisteni = SpravcePojisteniType.Item199
                            Case Else : .SpravcePojisteni = SpravcePojisteniType.Item101
                        End Select
                        .CisloRozhodnuti = dpnPripravPodaniZol.HlavickaDpn.CisloRozh

                        .Pojistenec = New PojistenecDpnType
                        .Pojistenec = Fill_Pojistenec(dpnPripravPodaniZol.Pojistenec)

                        .LekarZazadal = New LekarType
                        With .LekarZazadal

                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs) Then .NazevPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs) Then .IcoPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs) Then .IczPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe) Then .Icpe = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek) Then .JmenoLekare = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek

                        End With

                        ' The issue date is parsed under the current culture and trimmed to the
                        ' date part. A value that cannot be parsed aborts the whole request with
                        ' Nothing.
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni) Then
                            .DatumVystaveni = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni)
                            .DatumVystaveni = CDate(Format(.DatumVystaveni, "yyyy-MM-dd"))
                        End If
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DuvodZadosti) Then .DuvodZadosti = dpnPripravPodaniZol.VstupDataZol.DuvodZadosti

                        ' The attachment rules match the first builder: a count n yields indices 0
                        ' to n - 1 and needs at least n input entries.
                        If Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) > 0 Then
                            ReDim .Priloha(Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1)
                            For i As Integer = 0 To Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1
                                .Priloha(i) = New PrilohaZadostiType
                                With .Priloha(i)

                                    ' Kinds outside 0 to 2 leave DruhPrilohy untouched here as
                                    ' well.
                                    Select Case Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.Priloha(i).DruhPrilohy)
                                        Case 0
                                            .DruhPrilohy = DruhPrilohyType.LEKARSKA_ZPRAVA
                                        Case 1
                                            .DruhPrilohy = DruhPrilohyType.PROPOUSTECI_ZPRAVA
                                        Case 2
                                            .DruhPrilohy = DruhPrilohyType.JINA
                                    End Select

                                    If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevPrilohy) Then .Nazev = dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevPrilohy
                                    .Soubor = New PrilohaZadostiTypeSoubor
                                    With .Soubor
                                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevSouboru) Then .nazevSouboru = dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevSouboru
                                        .Value = dpnPripravPodaniZol.VstupDataZol.Priloha(i).ValueSouboru
                                    End With
                                End With
                            Next
                        End If

                    End With
                End With
            End With

            ' Reached only after all fields were filled without an exception.
            Return ikreDpnPripravPodaniZolusouType

        Catch ex As Exception
            ' The logged name identifies this builder, so errors from the three near-identical
            ' methods can be told apart.
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniZolusou")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Builds an IkreDpnPripravPodaniZuspvyType request with the shared fields of the other two
    ''' builders plus an optional from date and to date. Returns Nothing after logging if any step
    ''' throws.
    ''' </summary>
    Private Shared Function Fill_IkreDpnPripravPodaniZuspvy(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol) As IkreDpnPripravPodaniZuspvyType
        Dim ikreDpnPripravPodaniZuspvyType As New IkreDpnPripravPodaniZuspvyType

        Try
            With ikreDpnPripravPodaniZuspvyType

                If Common.ClassFce.Je_Text(dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby) Then .verzeSluzby = dpnPripravPodaniZol.HlavickaDpn.VerzeSluzby

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(dpnPripravPodaniZol.HlavickaDpn)

                .PozadavekData = New IkrDpnPripravPodaniZuspvyVstupDataType
                With .PozadavekData

                    .PodaniZuspvy = New PodaniZuspvyType
                    With .PodaniZuspvy

                        .KodSSZ = dpnPripravPodaniZol.HlavickaDpn.KodSsz

                        Select Case dpnPripravPodaniZol.HlavickaDpn.SpravcePoj
                            Case "101" : .SpravcePojisteni = SpravcePojisteniType.Item101
                            Case "102" : .SpravcePojisteni = SpravcePojisteniType.Item102
                            Case "103" : .SpravcePojisteni = SpravcePojisteniType.Item103
                            Case "104" : .SpravcePojisteni = SpravcePojisteniType.Item104
                            Case "105" : .SpravcePojisteni = SpravcePojisteniType.Item105
                            Case "199" : .SpravcePojisteni = SpravcePojisteniType.Item199
                            ' As above, any code other than the six listed strings is sent as
                            ' Item101.
                            Case Else : .SpravcePojisteni = SpravcePojisteniType.Item101
                        End Select
                        .CisloRozhodnuti = dpnPripravPodaniZol.HlavickaDpn.CisloRozh

                        .Pojistenec = New PojistenecDpnType
                        .Pojistenec = Fill_Pojistenec(dpnPripravPodaniZol.Pojistenec)

                        .LekarZazadal = New LekarType
                        With .LekarZazadal

                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs) Then .NazevPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.NazevPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs) Then .IcoPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IcoPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs) Then .IczPzs = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.IczPzs
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe) Then .Icpe = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.Icpe
                            If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek) Then .JmenoLekare = dpnPripravPodaniZol.VstupDataZol.LekarZazadal.JmeLek

                        End With

                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni) Then
                            .DatumVystaveni = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumVystaveni)
                            .DatumVystaveni = CDate(Format(.DatumVystaveni, "yyyy-MM-dd"))
                        End If
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DuvodZadosti) Then .DuvodZadosti = dpnPripravPodaniZol.VstupDataZol.DuvodZadosti

                        If Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) > 0 Then
                            ' A count of 2 gives Priloha(1), with two slots filled by the loop
                            ' below from input entries 0 and 1.
                            ReDim .Priloha(Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1)
                            For i As Integer = 0 To Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.PocetPriloh) - 1
                                .Priloha(i) = New PrilohaZadostiType
                                With .Priloha(i)

                                    Select Case Common.ClassFce.MyCInt(dpnPripravPodaniZol.VstupDataZol.Priloha(i).DruhPrilohy)
                                        Case 0
                                            .DruhPrilohy = DruhPrilohyType.LEKARSKA_ZPRAVA
                                        Case 1
                                            .DruhPrilohy = DruhPrilohyType.PROPOUSTECI_ZPRAVA
                                        Case 2
                                            .DruhPrilohy = DruhPrilohyType.JINA
                                    End Select

                                    If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevPrilohy) Then .Nazev = dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevPrilohy
                                    .Soubor = New PrilohaZadostiTypeSoubor
                                    With .Soubor
                                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevSouboru) Then .nazevSouboru = dpnPripravPodaniZol.VstupDataZol.Priloha(i).NazevSouboru
                                        ' File content is copied even when the name checks above
                                        ' rejected the title or the file name.
                                        .Value = dpnPripravPodaniZol.VstupDataZol.Priloha(i).ValueSouboru
                                    End With
                                End With
                            Next
                        End If

                        ' The from date and the to date are handled independently, so either one
                        ' may be set without the other. Each is parsed under the current culture
                        ' and reduced to a date with no time of day.
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumVychazekOd) Then
                            .DatumVychazekOd = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumVychazekOd)
                            .DatumVychazekOd = CDate(Format(.DatumVychazekOd, "yyyy-MM-dd"))
                        End If
                        If Common.ClassFce.Je_Text(dpnPripravPodaniZol.VstupDataZol.DatumVychazekDo) Then
                            .DatumVychazekDo = Convert.ToDateTime(dpnPripravPodaniZol.VstupDataZol.DatumVychazekDo)
                            .DatumVychazekDo = CDate(Format(.DatumVychazekDo, "yyyy-MM-dd"))
                        End If

                    End With
                End With
            End With

            ' Reached only when every field, including both optional dates, was filled without an
            ' exception.
            Return ikreDpnPripravPodaniZuspvyType

        Catch ex As Exception
            ' Same logging pattern as the other builders, tagged with this method's name so the
            ' failing request type is visible.
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnPripravPodaniZuspvy")
            Return Nothing
        End Try

    End Function

End Class
End Namespace
