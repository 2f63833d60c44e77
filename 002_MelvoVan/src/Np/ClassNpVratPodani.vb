' Queries a remote sick-leave submission service over SOAP and turns each reply into a
' line-oriented Answer.tmp file for another program to read. Np_VratPodani is the only public
' entry point. It clears Answer.tmp, gets the request parameters into NpVratPodani.tmp (writing
' sample values there unless GlobalParams.ZVb6 is set), reads them back, checks them, and then
' dispatches on the service number 1-5 to one Send_* routine. Each Send_* builds its request with
' a Fill_* function plus Fill_PozadavekHlavicka, attaches a client certificate, writes the reply
' through Zapis_GcFileAnswerTmp and, when GlobalParams.HlaAll is set, shows a text preview. The
' Shared _rtfBackColor carries the outcome from the file writer to that preview, so the writer has
' to run first.
Imports NLog
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common
Imports MelvoVan.Extensions
Imports MelvoVan.NpVratPodani

Namespace Np
Public Class ClassNpVratPodani
    ''' <summary>
    ''' Used only in the catch blocks of the five Send_* routines, to log the whole exception before
    ''' its message is passed to Zapis_Chyby_do_Answer_TMP.
    ''' </summary>
    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Background colour for the preview window. Zapis_GcFileAnswerTmp sets it to MistyRose on
    ''' entry and to White only when it runs to its end, so an error reply or an empty reply is
    ''' previewed in the reddish colour. The field is Shared, so it always holds the value left by
    ''' the most recent call of the writer.
    ''' </summary>
    Private Shared _rtfBackColor As Color = Color.MistyRose
    ''' <summary>
    ''' Parameters of one query, passed ByRef through reading, validation, request filling and
    ''' preview. The declaration does not allocate the two flag arrays. Initialize has to run before
    ''' Vynulovani_NpVratPodani, Nacteni_NpVratPodani or any Fill_* function indexes them; without
    ''' it those calls fail on a Nothing array.
    ''' </summary>
    Public Structure TypNpVratPodani
        Public HlavickaNp As ClassNpVratPodani.TypHlavickaNp
        ''' <summary>
        ''' Submission identifier. Of the five requests, only service 1
        ''' (Fill_IkreNpVratDetailPodani) sends it.
        ''' </summary>
        Public IdPodani As String
        ''' <summary>
        ''' Decision number. Services 2 and 3 send it as CisloRozhodnuti.
        ''' </summary>
        Public CisloRozhodnuti As String
        ''' <summary>
        ''' Sent only by service 5, where it becomes RodneCislo in the request data.
        ''' </summary>
        Public Rc As String
        ''' <summary>
        ''' Eight submission-type flags at positions 1-8. The preview labels them RPDP1, RPDP2, PDP,
        ''' RPOP1, RPOP2, PTNP, PHDZD, HOLNP in that order.
        ''' </summary>
        Public TypPodani As ClassNpVratPodani.TypTypPodani
        ''' <summary>
        ''' Four benefit-kind flags at positions 1-4. The preview labels them M, T, N, L in that
        ''' order.
        ''' </summary>
        Public DruhDavky As ClassNpVratPodani.TypDruhDavky
        ''' <summary>
        ''' ReDim with upper bounds 8 and 4 creates nine and five elements. Index 0 is never read or
        ''' written, so the flags live at 1-8 and 1-4. Each holds the text "1" or "0".
        ''' </summary>
        Public Sub Initialize()
            ReDim TypPodani.Podani(8)
            ReDim DruhDavky.Davka(4)
        End Sub
    End Structure
    ''' <summary>
    ''' Header values. They fill the first seven lines of NpVratPodani.tmp and supply the request
    ''' header and the client identity of every call.
    ''' </summary>
    Public Structure TypHlavickaNp
        ''' <summary>
        ''' Service number stored as text. MyCInt converts it for validation (it must be 1-5), for
        ''' Dej_KodSluzbyNp, and for the final Select in Np_VratPodani.
        ''' </summary>
        Public TypSluzby As String
        ''' <summary>
        ''' Serial number used to find the client certificate in the current user's personal store.
        ''' Validation only requires that it is non-empty.
        ''' </summary>
        Public SuklSn As String
        ''' <summary>
        ''' Copied into verzeSluzby only when it holds text; otherwise that request field is left
        ''' unset.
        ''' </summary>
        Public VerzeDr As String
        ''' <summary>
        ''' Copied into PozadavekInfo.Popis only when it holds text.
        ''' </summary>
        Public Popis As String
        ''' <summary>
        ''' Must be exactly eight digits. It is sent twice: as KlientId in the header and as Icpe in
        ''' the data block of every request.
        ''' </summary>
        Public IcpE As String
        ''' <summary>
        ''' Sent as NazevOrganizace. Validation requires it to be non-empty.
        ''' </summary>
        Public NazOrd As String
        ''' <summary>
        ''' Must be eight digits. It is copied to OrganizaceInfo.ICO only when it holds text.
        ''' </summary>
        Public Ico As String
    End Structure
    Public Structure TypTypPodani
        Public Podani() As String
    End Structure
    Public Structure TypDruhDavky
        Public Davka() As String
    End Structure

    ''' <summary>
    ''' Maps the service number to the operation code that goes into the request header KodSluzby
    ''' and into the preview window title. Kontrola_Naplneni_NpVratPodani rejects numbers outside
    ''' 1-5 before any request is built, so on the request path in this file the empty result of
    ''' Case Else is not reached.
    ''' </summary>
    Private Shared Function Dej_KodSluzbyNp(ByVal typSluzby As Integer) As String
        ' ' idSluzby
        ' '1 operace NpVratPodani/IkreNpVratDetailPodani  - Volá detail jednoho konkrétního podání (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)
        ' '2 operace NpVratPripad/IkreNpVratDetailPripadu  - Volá detail jednoho konkrétního případu (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)
        ' '3 operace NpVratPodani/IkreNpVratPodaniDleCislaRozhodnuti  - Volá podání nemocenské podle konkrétního čísla rozhodnutí (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)
        ' '4 operace NpVratPodani/IkreNpVratPodaniDleIcpe  - Volá podání podle ICP-E lékaře, který je vystavil, typu podání nemocenské a druh dávky nemocenské (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)
        ' '5 operace NpVratPodani/IkreNpVratPodaniDleRc  - Volá podání nemocenské podle rodného čísla pojištěnce, typu podání nemocenské a druhu nemocenské (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)

        Select Case typSluzby
            Case 1
                Return "IkreNpVratDetailPodani"
            Case 2
                Return "IkreNpVratDetailPripadu"
            Case 3
                Return "IkreNpVratPodaniDleCislaRozhodnuti"
            Case 4
                Return "IkreNpVratPodaniDleIcpe"
            Case 5
                Return "IkreNpVratPodaniDleRc"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Writes one service reply into Answer.tmp, one value per Pis_Answer call. Each caller passes
    ''' one response and Nothing for the other two, so only one of the three blocks below runs. On
    ''' success the first value is "NOERRORS". On a failed status or missing data it is the caller's
    ''' function name followed by error text, and the sub leaves early. Absent nested blocks are
    ''' padded with Pis_Answer_X so that later values keep their positions. The status tests
    ''' dereference header, OdpovedInfo, Status and AplikacniStatus directly; every caller checks
    ''' those for Nothing first.
    ''' </summary>
    Private Shared Sub Zapis_GcFileAnswerTmp(ByVal funkce As String, ByRef responseVratDetailPodani As IkreNpVratDetailPodaniOdpovedType, ByRef responseVratDetailPripadu As IkreNpVratDetailPripaduOdpovedType,
                                             ByRef responseVratPodani As IkreNpVratPodaniOdpovedType, ByRef fw As StreamWriter)
        ' The counts stay 0 when the matching array is absent. They are written as the record
        ' counts of the list reply.
        Dim pocetPodani As Int64 = 0
        Dim pocetPripadu As Int64 = 0
        ' Holds the text form of each date, so Platne_Datum can check it before the date is
        ' formatted.
        Dim datS As String
        ' Reset on every call so the colour from an earlier successful run does not carry over to
        ' this one.
        _rtfBackColor = Color.MistyRose
        If Not IsNothing(responseVratDetailPodani) Then
            With responseVratDetailPodani
                ' Both the transport status and the application status must be OK. If either
                ' fails, Pis_Chyba_Answer writes the whole error answer (its own first line
                ' included) and nothing from the data part is written. And evaluates both sides,
                ' which only reads values the caller has already checked.
                If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                Else
                    Pis_Chyba_Answer(funkce, .OdpovedHlavicka, .AplikacniStatus, fw)
                    Exit Sub
                End If

                ' A reply with good statuses but no data part gets the same two-line shape as an
                ' error: function name, then a fixed message.
                If IsNothing(.OdpovedData) Then
                    Pis_Answer(fw, funkce)
                    Pis_Answer(fw, "ČSSZ nevrátila žádnou odpověď.")
                    Exit Sub
                Else
                    Pis_Answer(fw, "NOERRORS")

                    With .OdpovedData
                        If Not IsNothing(.Item) Then
                            With .Item
                                ' The Item writes, in order, the decision number, issue date,
                                ' office code, five issuer fields and the correction flag. That
                                ' makes nine values, which is why the absent-Item branch pads
                                ' nine.
                                Pis_Answer(fw, .CisloRozhodnuti.ToSql)
                                datS = Convert.ToString(.DatumVystaveni)
                                ' dd.MM.yyyy pads day and month to two digits, so day 5 of month 3
                                ' starts "05.03.". When Platne_Datum rejects the text, an empty
                                ' line is written instead, so the date still takes up exactly one
                                ' position.
                                If Platne_Datum(datS) Then
                                    Pis_Answer(fw, Format(.DatumVystaveni, "dd.MM.yyyy"))
                                Else
                                    Pis_Answer(fw, "")
                                End If
                                Pis_Answer(fw, .KodOssz.ToSql)

                                If Not IsNothing(.LekarVystavil) Then
                                    With .LekarVystavil
                                        Pis_Answer(fw, .NazevPzs.ToSql)
                                        Pis_Answer(fw, .IcoPzs.ToSql)
                                        Pis_Answer(fw, .IczPzs.ToSql)
                                        Pis_Answer(fw, .Icpe.ToSql)
                                        Pis_Answer(fw, .JmenoLekare.ToSql)
                                    End With
                                Else
                                    ' Five placeholders, one for each LekarVystavil field written
                                    ' in the other branch, so the correction flag stays in the
                                    ' same place.
                                    Pis_Answer_X(fw, 5)
                                End If

                                ' A gives "1" and N gives "0". Any other value writes no line, so
                                ' every value after it moves up one position.
                                If .OpravnePodani = PriznakType.A Then
                                    Pis_Answer(fw, "1")
                                ElseIf .OpravnePodani = PriznakType.N Then
                                    Pis_Answer(fw, "0")
                                End If
                            End With
                        Else
                            ' Nine placeholders: decision number, issue date, office code, the
                            ' five issuer fields and the correction flag.
                            Pis_Answer_X(fw, 9)
                        End If

                        ' Same A/N to 1/0 rule for the active-ICPE flag, written after the Item
                        ' block whether or not the Item was present.
                        If .AktivniIcpe = PriznakType.A Then
                            Pis_Answer(fw, "1")
                        ElseIf .AktivniIcpe = PriznakType.N Then
                            Pis_Answer(fw, "0")
                        End If
                        ' Received date of the submission. The same Platne_Datum check applies,
                        ' and a rejected date writes an empty line.
                        datS = Convert.ToString(.DatumPrijeti)
                        If Platne_Datum(datS) Then
                            Pis_Answer(fw, Format(.DatumPrijeti, "dd.MM.yyyy"))
                        Else
                            Pis_Answer(fw, "")
                        End If

                        ' Processing state: change date, note and state. When the block is absent,
                        ' three placeholders keep the layout.
                        If Not IsNothing(.StavZpracovani) Then
                            With .StavZpracovani
                                datS = Convert.ToString(.CasZmeny)
                                If Platne_Datum(datS) Then
                                    ' The format keeps only the date part of the change timestamp;
                                    ' the time of day is not written.
                                    Pis_Answer(fw, Format(.CasZmeny, "dd.MM.yyyy"))
                                Else
                                    Pis_Answer(fw, "")
                                End If
                                Pis_Answer(fw, .Poznamka.ToSql)
                                Pis_Answer(fw, .StavPodani.ToSql)
                            End With
                        Else
                            Pis_Answer_X(fw, 3)
                        End If
                    End With
                End If
            End With
        End If

        ' Case-detail reply (service 2). Status and no-data handling match the submission block
        ' above, but the Item carries no dates and no correction flag.
        If Not IsNothing(responseVratDetailPripadu) Then
            With responseVratDetailPripadu
                If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                Else
                    Pis_Chyba_Answer(funkce, .OdpovedHlavicka, .AplikacniStatus, fw)
                    Exit Sub
                End If

                If IsNothing(.OdpovedData) Then
                    Pis_Answer(fw, funkce)
                    Pis_Answer(fw, "ČSSZ nevrátila žádnou odpověď.")
                    Exit Sub
                Else
                    Pis_Answer(fw, "NOERRORS")
                    With .OdpovedData
                        If Not IsNothing(.Item) Then
                            With .Item
                                ' Decision number, office code and the five issuer fields make
                                ' seven values, which is why the absent-Item branch pads seven.
                                Pis_Answer(fw, .CisloRozhodnuti.ToSql)
                                Pis_Answer(fw, .KodOssz.ToSql)
                                If Not IsNothing(.LekarVystavil) Then
                                    With .LekarVystavil
                                        Pis_Answer(fw, .NazevPzs.ToSql)
                                        Pis_Answer(fw, .IcoPzs.ToSql)
                                        Pis_Answer(fw, .IczPzs.ToSql)
                                        Pis_Answer(fw, .Icpe.ToSql)
                                        Pis_Answer(fw, .JmenoLekare.ToSql)
                                    End With
                                Else
                                    Pis_Answer_X(fw, 5)
                                End If
                            End With
                        Else
                            Pis_Answer_X(fw, 7) 'POLOŽKA "PODÁNÍ/PŘÍPAD/ROZHODNUTÍ" je prázdná
                        End If

                        ' The active-ICPE flag and the case state follow the Item block, as in the
                        ' submission-detail layout.
                        If .AktivniIcpe = PriznakType.A Then
                            Pis_Answer(fw, "1")
                        ElseIf .AktivniIcpe = PriznakType.N Then
                            Pis_Answer(fw, "0")
                        End If
                        Pis_Answer(fw, .StavPripadu.ToSql)
                    End With
                End If
            End With
        End If

        ' List reply shared by services 3, 4 and 5. It may carry submissions, cases or both.
        If Not IsNothing(responseVratPodani) Then
            With responseVratPodani
                If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                Else
                    Pis_Chyba_Answer(funkce, .OdpovedHlavicka, .AplikacniStatus, fw)
                    Exit Sub
                End If

                ' This no-data exit happens before the With block, so the list fields are never
                ' read from a Nothing data part.
                If IsNothing(.OdpovedData) Then
                    Pis_Answer(fw, funkce)
                    Pis_Answer(fw, "ČSSZ nevrátila žádnou odpověď.")
                    Exit Sub
                End If

                With .OdpovedData
                    ' An empty result is reported in the error shape, function name then message,
                    ' not as "NOERRORS" with zero counts.
                    If IsNothing(.PodaniNp) And IsNothing(.PripadNp) Then
                        Pis_Answer(fw, funkce)
                        Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")
                        Exit Sub
                    Else
                        ' The two lengths are taken separately because one list may be absent
                        ' while the other has entries.
                        If Not IsNothing(.PodaniNp) Then
                            pocetPodani = Convert.ToInt64(.PodaniNp.Length)
                        End If
                        If Not IsNothing(.PripadNp) Then
                            pocetPripadu = Convert.ToInt64(.PripadNp.Length)
                        End If

                        ' Also catches arrays that are present but have zero length, which the
                        ' Nothing test above lets through.
                        If pocetPodani <= 0 And pocetPripadu <= 0 Then
                            Pis_Answer(fw, funkce)
                            Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")
                            Exit Sub
                        Else
                            Pis_Answer(fw, "NOERRORS")
                            ' The success layout is: NOERRORS, submission count, submission
                            ' records, case count, case records. Each count is the raw array
                            ' length, so a Nothing entry is counted but writes no lines.
                            Pis_Answer(fw, MyStr(pocetPodani, True))
                            If Not IsNothing(.PodaniNp) Then
                                For Each itemPodani In .PodaniNp
                                    If Not IsNothing(itemPodani) Then
                                        With itemPodani
                                            Pis_Answer(fw, .IdPodani.ToSql)
                                            ' Each submission record is: id, type, benefit kind,
                                            ' decision number, birth number, first name, surname,
                                            ' state, issue date, received date and correction
                                            ' flag.
                                            Pis_Answer(fw, MyStr(.TypPodani, True))
                                            ' Benefit kind becomes a code: N to "RPOP", L to
                                            ' "RPDP", M to "PDP", T to "PHDZD". Any other value
                                            ' writes an empty line, so the record keeps its
                                            ' length.
                                            If .DruhDavkyNp = DruhDavkyNpType.N Then
                                                Pis_Answer(fw, "RPOP")
                                            ElseIf .DruhDavkyNp = DruhDavkyNpType.L Then
                                                Pis_Answer(fw, "RPDP")
                                            ElseIf .DruhDavkyNp = DruhDavkyNpType.M Then
                                                Pis_Answer(fw, "PDP")
                                            ElseIf .DruhDavkyNp = DruhDavkyNpType.T Then
                                                Pis_Answer(fw, "PHDZD")
                                            Else
                                                Pis_Answer(fw, "")
                                            End If

                                            Pis_Answer(fw, .CisloRozhodnuti.ToSql)
                                            Pis_Answer(fw, .RodneCislo.ToSql)
                                            Pis_Answer(fw, .Jmeno.ToSql)
                                            Pis_Answer(fw, .Prijmeni.ToSql)
                                            Pis_Answer(fw, .StavPodani.ToSql)

                                            datS = Convert.ToString(.DatumVystaveni)
                                            If Platne_Datum(datS) Then
                                                Pis_Answer(fw, Format(.DatumVystaveni, "dd.MM.yyyy"))
                                            Else
                                                Pis_Answer(fw, "")
                                            End If

                                            datS = Convert.ToString(.DatumPrijeti)
                                            If Platne_Datum(datS) Then
                                                Pis_Answer(fw, Format(.DatumPrijeti, "dd.MM.yyyy"))
                                            Else
                                                Pis_Answer(fw, "")
                                            End If

                                            If .OpravnePodani = PriznakType.A Then
                                                Pis_Answer(fw, "1")
                                            ElseIf .OpravnePodani = PriznakType.N Then
                                                Pis_Answer(fw, "0")
                                            End If
                                        End With
                                    End If

                                Next
                            End If
                            ' The case count is written even when it is zero. For example, three
                            ' submissions and no cases give "3", three records, then "0".
                            Pis_Answer(fw, MyStr(pocetPripadu, True))
                            If Not IsNothing(.PripadNp) Then
                                For Each itemPripad In .PripadNp
                                    If Not IsNothing(itemPripad) Then
                                        With itemPripad
                                            ' Each case record is: benefit kind (same mapping as
                                            ' for submissions), decision number, birth number,
                                            ' first name, surname, paper-submission date,
                                            ' cancellation date and case state.
                                            If .DruhDavkyNp = DruhDavkyNpType.N Then
                                                Pis_Answer(fw, "RPOP")
                                            ElseIf .DruhDavkyNp = DruhDavkyNpType.L Then
                                                Pis_Answer(fw, "RPDP")
                                            ElseIf .DruhDavkyNp = DruhDavkyNpType.M Then
                                                Pis_Answer(fw, "PDP")
                                            ElseIf .DruhDavkyNp = DruhDavkyNpType.T Then
                                                Pis_Answer(fw, "PHDZD")
                                            Else
                                                Pis_Answer(fw, "")
                                            End If

                                            Pis_Answer(fw, .CisloRozhodnuti.ToSql)
                                            Pis_Answer(fw, .RodneCislo.ToSql)
                                            Pis_Answer(fw, .Jmeno.ToSql)
                                            Pis_Answer(fw, .Prijmeni.ToSql)

                                            ' Date of the paper submission. An empty line is
                                            ' written when the text fails Platne_Datum.
                                            datS = Convert.ToString(.DatumPapirovehoPodani)
                                            If Platne_Datum(datS) Then
                                                Pis_Answer(fw, Format(.DatumPapirovehoPodani, "dd.MM.yyyy"))
                                            Else
                                                Pis_Answer(fw, "")
                                            End If


                                            ' Cancellation date, with the same empty-line rule for
                                            ' a rejected date.
                                            datS = Convert.ToString(.DatumStorna)
                                            If Platne_Datum(datS) Then
                                                Pis_Answer(fw, Format(.DatumStorna, "dd.MM.yyyy"))
                                            Else
                                                Pis_Answer(fw, "")
                                            End If

                                            Pis_Answer(fw, .StavPripadu.ToSql)
                                        End With
                                    End If

                                Next
                            End If
                        End If
                    End If
                End With
            End With
        End If

        ' Reached only when no Exit Sub above fired. The error and no-data exits leave the shared
        ' colour as set at the start. The Send_* callers pass this colour to the preview after this sub
        ' returns, so the order of the two calls matters.
        _rtfBackColor = Color.White
    End Sub

    ''' <summary>
    ''' Writes the error form of Answer.tmp. The first line is the function name passed in. Then
    ''' comes one code line per status detail, each followed by its description when that has text.
    ''' Last come the item and description of the first application-status detail. Any exception
    ''' while walking these structures is written as a final line instead of propagating, so the
    ''' file still ends with readable text.
    ''' </summary>
    Private Shared Sub Pis_Chyba_Answer(ByVal typNp As String, ByRef odpovedHlavicka As IkreDpnOdpovedHlavickaType, ByRef aplikacniStatus As AplikacniStatusType, ByRef fw As StreamWriter)
        'https://www.zpris.cz/uzivatelska-dokumentace.html
        ' '    C.4.2. DatovyTypStatus
        ' ' VysledekKod
        ' '    Výsledek provedení požadavku, nabývá jedné z následujících hodnot
        ' '       OK – požadavek byl úspěšně zpracován
        ' '       CHYBA - nastala chyba při zpracování požadavku, detailní informace o chybě jsou v elementu VysledekDetail
        ' ' VysledekDetail
        ' '    Element obsahující informaci o chybě (hodnotě) a jejím popisu
        ' ' Chyba
        ' '    Výčet následujících hodnot:
        ' '       PREKROCEN_CAS - je vyžádán příliš starý verzovací čas
        ' '       PREKROCEN_SEZNAM - překročen maximální počet záznamů
        ' '       NENI_OPRAVNENI - žadatel není oprávněn k vyhledání dat
        ' '       NEPLATNY_CAS - není vyplněn nebo je ve špatném formátu nebo neodpovídá časovým požadavkům služby
        ' '       NEPLATNA_VERZE - není vyplněn nebo je ve špatném formátu nebo neodpovídá verzovým požadavkům služby
        ' '       NENI_K_DISPOZICI - služba není dostupná
        ' '       NEVALIDNI_DATA - na vstupu služby chybějící nebo nevalidní data případně mají špatný formát
        ' '       APLIKACNI_CHYBA - na serveru aplikační chyba
        ' '       SPECIFIKACE_V_POPISU - specifikace chyby je v popisu
        ' ' Popis
        ' '    Text popisující specifikaci vzniklé chyby

        Pis_Answer(fw, typNp)
        ' The function name is already written before the Try, so even a failure here leaves a
        ' first line naming the operation.
        Try
            If Not IsNothing(odpovedHlavicka.OdpovedInfo.Status) Then
                With odpovedHlavicka.OdpovedInfo.Status
                    ' Details are listed only when the transport status is CHYBA. When only the
                    ' application status failed, just its two lines follow the function name.
                    If .VysledekKod = StatusKodType.CHYBA Then
                        If Not IsNothing(.VysledekDetail) Then
                            ' Example: a NENI_OPRAVNENI detail with a description and a
                            ' NEVALIDNI_DATA detail without one give the lines "NENI_OPRAVNENI",
                            ' its description, then "NEVALIDNI_DATA".
                            For i = 0 To .VysledekDetail.Length - 1
                                If Not IsNothing(.VysledekDetail(i)) Then
                                    With .VysledekDetail(i)
                                        Select Case .ChybaSubKod
                                            Case ChybaSubKodType.PREKROCEN_CAS
                                                Pis_Answer(fw, "PREKROCEN_CAS")
                                            Case ChybaSubKodType.PREKROCEN_SEZNAM
                                                Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                            Case ChybaSubKodType.NENI_OPRAVNENI
                                                Pis_Answer(fw, "NENI_OPRAVNENI")
                                            Case ChybaSubKodType.NEPLATNY_CAS
                                                Pis_Answer(fw, "NEPLATNY_CAS")
                                            Case ChybaSubKodType.NEPLATNA_VERZE
                                                Pis_Answer(fw, "NEPLATNA_VERZE")
                                            Case ChybaSubKodType.NENI_K_DISPOZICI
                                                Pis_Answer(fw, "NENI_K_DISPOZICI")
                                            Case ChybaSubKodType.NEVALIDNI_DATA
                                                Pis_Answer(fw, "NEVALIDNI_DATA")
                                            Case ChybaSubKodType.APLIKACNI_CHYBA
                                                Pis_Answer(fw, "APLIKACNI_CHYBA")
                                            Case ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                            ' An enum value not listed above is written as
                                            ' NEZNAMA_CHYBA, so each detail always produces one
                                            ' code line.
                                            Case Else
                                                Pis_Answer(fw, "NEZNAMA_CHYBA")
                                        End Select

                                        If Je_Text(.Popis) Then
                                            Pis_Answer(fw, .Popis.ToSql())
                                        End If
                                    End With
                                End If
                            Next
                        End If
                    End If
                End With
            Else
                ' Reached when the status object itself is missing; a single fixed text takes its
                ' place.
                Pis_Answer(fw, "Neznámá chyba")
            End If

            If Not IsNothing(aplikacniStatus) Then
                With aplikacniStatus
                    If Not IsNothing(.VysledekDetail) Then
                        ' Only the first application detail is written. If the array is present
                        ' but empty, indexing 0 throws and the Catch writes the exception message.
                        Pis_Answer(fw, .VysledekDetail(0).Item.ToSql)
                        Pis_Answer(fw, .VysledekDetail(0).Popis.ToSql)
                    End If
                End With
            Else
                Pis_Answer(fw, "Neznámý status")
            End If
        Catch ex As Exception
            Pis_Answer(fw, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a readable summary of both statuses to pStr, as label/value pairs built by RtbStr,
    ''' for the preview window. Unlike Pis_Chyba_Answer, it lists every application-status detail
    ''' and also reports OK and VAROVANI results. A code not handled here adds nothing. An exception
    ''' appends its message and ends the summary.
    ''' </summary>
    Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String, ByRef status As StatusType, ByRef aplikacniStatus As AplikacniStatusType)
        Try
            pStr = pStr & "  ---------------------  VÝSLEDKY -----------------------------------" & ControlChars.NewLine

            If Not IsNothing(status) Then
                With status
                    If .VysledekKod = StatusKodType.OK Then
                        pStr = RtbStr(pStr, "Výsledek kód", "OK")
                        If Not IsNothing(.VysledekDetail) Then
                            ' Descriptions are listed even when the result is OK, because the
                            ' service may attach notes to a successful call.
                            For i = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                End With
                            Next
                        End If
                    ElseIf .VysledekKod = StatusKodType.CHYBA Then
                        pStr = RtbStr(pStr, "Výsledek kód", "CHYBA")
                        If Not IsNothing(.VysledekDetail) Then
                            For i = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    ' Same code-to-name mapping as in Pis_Chyba_Answer, with
                                    ' NEZNAMA_CHYBA for anything unlisted.
                                    Select Case .ChybaSubKod
                                        Case ChybaSubKodType.PREKROCEN_CAS
                                            pStr = RtbStr(pStr, "Chyba", "PREKROCEN_CAS")
                                        Case ChybaSubKodType.PREKROCEN_SEZNAM
                                            pStr = RtbStr(pStr, "Chyba", "PREKROCEN_SEZNAM")
                                        Case ChybaSubKodType.NENI_OPRAVNENI
                                            pStr = RtbStr(pStr, "Chyba", "NENI_OPRAVNENI")
                                        Case ChybaSubKodType.NEPLATNY_CAS
                                            pStr = RtbStr(pStr, "Chyba", "NEPLATNY_CAS")
                                        Case ChybaSubKodType.NEPLATNA_VERZE
                                            pStr = RtbStr(pStr, "Chyba", "NEPLATNA_VERZE")
                                        Case ChybaSubKodType.NENI_K_DISPOZICI
                                            pStr = RtbStr(pStr, "Chyba", "NENI_K_DISPOZICI")
                                        Case ChybaSubKodType.NEVALIDNI_DATA
                                            pStr = RtbStr(pStr, "Chyba", "NEVALIDNI_DATA")
                                        Case ChybaSubKodType.APLIKACNI_CHYBA
                                            pStr = RtbStr(pStr, "Chyba", "APLIKACNI_CHYBA")
                                        Case ChybaSubKodType.SPECIFIKACE_V_POPISU
                                            pStr = RtbStr(pStr, "Chyba", "SPECIFIKACE_V_POPISU")
                                        Case Else
                                            pStr = RtbStr(pStr, "Chyba", "NEZNAMA_CHYBA")
                                    End Select
                                    pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                End With
                            Next
                        End If
                    End If
                End With
            End If

            If Not IsNothing(aplikacniStatus) Then
                With aplikacniStatus
                    If .VysledekKod = AplikacniStatusKodType.OK Then
                        pStr = RtbStr(pStr, "AS výsledek kód", "OK")
                        If Not IsNothing(.VysledekDetail) Then
                            For i = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr = RtbStr(pStr, "AS item", .Item.ToSql)
                                    pStr = RtbStr(pStr, "AS popis", .Popis.ToSql)
                                End With
                            Next
                        End If
                    ElseIf .VysledekKod = AplikacniStatusKodType.CHYBA Then
                        pStr = RtbStr(pStr, "AS výsledek kód", "CHYBA")
                        If Not IsNothing(.VysledekDetail) Then
                            For i = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr = RtbStr(pStr, "AS chyba", .Item.ToSql)
                                    pStr = RtbStr(pStr, "AS popis", .Popis.ToSql)
                                End With
                            Next
                        End If
                    ' VAROVANI is handled only for the application status; the transport status
                    ' has just OK and CHYBA branches here.
                    ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                        pStr = RtbStr(pStr, "AS výsledek kód", "VAROVANI")
                        If Not IsNothing(.VysledekDetail) Then
                            For i = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr = RtbStr(pStr, "AS varování", .Item.ToSql)
                                    pStr = RtbStr(pStr, "AS popis", .Popis.ToSql)
                                End With
                            Next
                        End If
                    End If
                End With
            End If
        Catch ex As Exception
            ' The message goes on its own line, so whatever was built before the failure stays in
            ' the preview.
            pStr = pStr & ex.Message & ControlChars.NewLine
        End Try
    End Sub

    ''' <summary>
    ''' Builds the request header that all five requests share. On an exception it records the error
    ''' and returns Nothing; callers then store Nothing as their header.
    ''' </summary>
    Private Shared Function Fill_PozadavekHlavicka(ByRef hlavickaNp As TypHlavickaNp) As IkreDpnPozadavekHlavickaType
        Dim data As New IkreDpnPozadavekHlavickaType
        Try
            With data
                ' The service code comes from the stored number. For example, TypSluzby "4" gives
                ' IkreNpVratPodaniDleIcpe.
                .KodSluzby = Dej_KodSluzbyNp(MyCInt(hlavickaNp.TypSluzby))

                .PozadavekInfo = New PozadavekInfoType
                With .PozadavekInfo
                    ' The "o" round-trip format gives an ISO 8601 local time with seven
                    ' fractional-second digits and the UTC offset.
                    .Cas = Now.ToString("o")
                    If Je_Text(hlavickaNp.Popis) Then
                        .Popis = hlavickaNp.Popis
                    End If
                    ' Both the input channel and the requested output channel are set to B2B.
                    .VstupniKanalId = KanalIdType.B2B
                    .PozadovanyVystupniKanalId = KanalIdType.B2B
                End With

                .KlientInfo = New KlientInfoType
                With .KlientInfo
                    ' The client is identified as type PZS, with IcpE as its id; the certificate
                    ' found by SuklSn is attached separately by the caller.
                    .TypKlienta = TypKlientaType.PZS
                    .KlientId = hlavickaNp.IcpE

                    .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo
                    With .OrganizaceInfo
                        ' Organisation name and ICO are set only when they hold text, so an empty
                        ' value leaves the element unset instead of sending an empty string.
                        If Je_Text(hlavickaNp.NazOrd) Then
                            .NazevOrganizace = hlavickaNp.NazOrd
                        End If
                        If Je_Text(hlavickaNp.Ico) Then
                            .ICO = hlavickaNp.Ico
                        End If
                    End With
                End With
            End With

            Return data
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_PozadavekHlavicka")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Service 1 request: the shared header plus a data block with IcpE and the submission id. It
    ''' has no paging and no filters.
    ''' </summary>
    Private Shared Function Fill_IkreNpVratDetailPodani(ByRef npVratPodani As TypNpVratPodani) As IkreNpVratDetailPodaniType
        Dim data As New IkreNpVratDetailPodaniType
        Try
            With data
                If Je_Text(npVratPodani.HlavickaNp.VerzeDr) Then
                    .verzeSluzby = npVratPodani.HlavickaNp.VerzeDr
                End If

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                ' Fill_PozadavekHlavicka returns a new object, which replaces the one created on
                ' the line above. If it fails, the header becomes Nothing.
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npVratPodani.HlavickaNp)

                .PozadavekData = New IkreNpVratDetailPodaniDataType
                With .PozadavekData
                    .Icpe = npVratPodani.HlavickaNp.IcpE
                    .IdPodani = npVratPodani.IdPodani
                End With
            End With

            Return data
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpVratDetailPodani")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Service 1 call: set the protocol, attach the certificate, build the request, call, check the
    ''' reply, write Answer.tmp, then preview if enabled. Every failure path ends in
    ''' Zapis_Chyby_do_Answer_TMP, and the client is always closed in Finally.
    ''' </summary>
    Private Shared Sub Send_Np_VratDetailPodani(ByRef npVratPodani As TypNpVratPodani)
        Dim sklOdp As IkreNpVratDetailPodaniOdpovedType = Nothing
        Dim sklSl As New IkreNpVratPodaniPortTypev1Client

        ' ServicePointManager.SecurityProtocol is a process-wide setting, so this also applies to
        ' any other connection the program opens afterwards.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        ' Certificate lookup, request building and the call all sit inside Try, so a missing
        ' certificate or a transport failure is logged and recorded like any other error.
        Try
            ' ' certifikát pak vložen jako parametr elementu X.509Certifikát (SOAP hlavička) pro všechny požadavky do ÚSŽ
            sklSl.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, npVratPodani.HlavickaNp.SuklSn)

            Dim requestVratDetailPodani As IkreNpVratDetailPodaniType = Fill_IkreNpVratDetailPodani(npVratPodani)

            ' A Fill_* function that fails has already recorded its own message. A second one is
            ' added here and no call is made.
            If IsNothing(requestVratDetailPodani) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpVratDetailPodani", "Send_Np_VratDetailPodani")
            Else
                sklOdp = sklSl.IkreNpVratDetailPodani(requestVratDetailPodani)
                If IsNothing(sklOdp) Then
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratDetailPodani")
                Else
                    ' These four checks guard the direct dereferences in Zapis_GcFileAnswerTmp and
                    ' Pis_Vysledky_FrmRtb. OrElse stops at the first missing part, so a later test
                    ' never reads through a Nothing.
                    If IsNothing(sklOdp.OdpovedHlavicka) OrElse
                       IsNothing(sklOdp.AplikacniStatus) OrElse
                       IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo) OrElse
                       IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo.Status) Then

                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratDetailPodani")

                    Else
                        ' False truncates any existing file. Encoding.Default matches the encoding
                        ' used for the other temp files here. Using disposes the writer even if
                        ' the writer sub throws.
                        Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default) 'nutno přepsat "w"
                            ' The function name given here becomes the first line of Answer.tmp
                            ' whenever the reply is an error or empty.
                            Zapis_GcFileAnswerTmp("Send_Np_VratDetailPodani", sklOdp, Nothing, Nothing, fw)
                            fw.Close()
                        End Using

                        ' The diagnostic preview is built only when HlaAll is set. Its text runs:
                        ' statuses, values sent, header values returned, data returned.
                        If GlobalParams.HlaAll Then

                            Dim pStr As String = ""
                            With sklOdp
                                Pis_Vysledky_FrmRtb(pStr, .OdpovedHlavicka.OdpovedInfo.Status, .AplikacniStatus)

                                pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & ControlChars.NewLine
                                With npVratPodani.HlavickaNp
                                    pStr = RtbStr(pStr, "SÚKLcert SN", .SuklSn.ToSql)
                                    pStr = RtbStr(pStr, "VerzeDr služby", .VerzeDr.ToSql)
                                    pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                    pStr = RtbStr(pStr, "IČPE", .IcpE.ToSql)
                                    pStr = RtbStr(pStr, "Název ordinace", .NazOrd.ToSql)
                                    pStr = RtbStr(pStr, "IČO", .Ico.ToSql)
                                    ' The service code under "sent values" is read back from the
                                    ' reply header, not taken from the request.
                                    pStr = RtbStr(pStr, "Kód služby", sklOdp.OdpovedHlavicka.KodSluzby.ToSql)
                                    If Not IsNothing(sklOdp.OdpovedHlavicka.PozadavekInfo) Then
                                        pStr = RtbStr(pStr, "Čas odeslání", sklOdp.OdpovedHlavicka.PozadavekInfo.Cas)
                                        pStr = RtbStr(pStr, "Vstup.kanál(6=B2B)", sklOdp.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                        pStr = RtbStr(pStr, "Výstup.kanál(6=B2B)", sklOdp.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                    End If
                                    If Not IsNothing(sklOdp.OdpovedHlavicka.KlientInfo) Then pStr = RtbStr(pStr, "Typ klienta(4=PZS)", sklOdp.OdpovedHlavicka.KlientInfo.TypKlienta)

                                    pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY (data):  ----------------------------" & ControlChars.NewLine
                                    pStr = RtbStr(pStr, "IdPodani", npVratPodani.IdPodani.ToSql)
                                End With

                                ' The alias is the same object as sklOdp; the remaining sections
                                ' read the returned values through it.
                                Dim ikodp As IkreNpVratDetailPodaniOdpovedType = sklOdp
                                pStr = pStr & "  ---------------------  VRÁCENÉ HODNOTY:  ----------------------------" & ControlChars.NewLine
                                pStr = RtbStr(pStr, "VerzeDr služby", ikodp.verzeSluzby.ToSql)
                                If Not IsNothing(ikodp.OdpovedHlavicka) Then
                                    With ikodp.OdpovedHlavicka
                                        pStr = RtbStr(pStr, "Kód služby", .KodSluzby.ToSql)
                                        If Not IsNothing(.PozadavekInfo) Then
                                            With .PozadavekInfo
                                                pStr = RtbStr(pStr, "Čas požadavku", .Cas)
                                                pStr = RtbStr(pStr, "DuvodUcel", .DuvodUcel.ToSql)
                                                pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                            End With
                                        End If
                                        If Not IsNothing(.KlientInfo) Then
                                            With .KlientInfo
                                                pStr = RtbStr(pStr, "ID datové schránky", .IdentifikatorDatoveSchranky.ToSql)
                                                pStr = RtbStr(pStr, "Jméno uživatele", .JmenoUzivatele.ToSql)
                                                pStr = RtbStr(pStr, "ID klienta", .KlientId.ToSql)
                                                If Not IsNothing(.OrganizaceInfo) Then
                                                    With .OrganizaceInfo
                                                        pStr = RtbStr(pStr, "Číslo certifikátu", .CisloCertifikatu.ToSql)
                                                        pStr = RtbStr(pStr, "IČO", .ICO.ToSql)
                                                        pStr = RtbStr(pStr, "Název organizace", .NazevOrganizace.ToSql)
                                                        pStr = RtbStr(pStr, "Variabilní symbol", .VariabilniSymbol.ToSql)
                                                    End With
                                                End If
                                            End With
                                        End If
                                        If Not IsNothing(.OdpovedInfo) Then
                                            With .OdpovedInfo
                                                If Not IsNothing(.Cas) Then pStr = RtbStr(pStr, "Čas odpovědi", .Cas)
                                                pStr = RtbStr(pStr, "ID požadavku", .PozadavekId.ToSql)
                                                pStr = RtbStr(pStr, "ID odpovědi", .OdpovedId.ToSql)
                                            End With
                                        End If
                                        pStr = RtbStr(pStr, "Jednotné evid. číslo", .JednotneEvidencniCislo.ToSql)
                                    End With
                                End If

                                pStr = pStr & "  ---------------------  VRÁCENÉ HODNOTY: (data)  ---------------------" & ControlChars.NewLine
                                ' The data section mirrors the Answer.tmp layout but with labels,
                                ' and shows the A/N flags as ANO/NE. Absent blocks are simply left
                                ' out, not padded.
                                If Not IsNothing(ikodp.OdpovedData) Then
                                    With ikodp.OdpovedData
                                        If Not IsNothing(.Item) Then
                                        With .Item
                                            pStr = RtbStr(pStr, "CisloRozhodnuti", .CisloRozhodnuti.ToSql)

                                            Dim dat As String = Convert.ToString(.DatumVystaveni)
                                            If Platne_Datum(dat) Then
                                                pStr = RtbStr(pStr, "Datum vystavení", Format(.DatumVystaveni, "dd.MM.yyyy"))
                                            Else
                                                pStr = RtbStr(pStr, "Datum vystavení", "")
                                            End If

                                            pStr = RtbStr(pStr, "KodOssz", .KodOssz.ToSql)
                                            If Not IsNothing(.LekarVystavil) Then
                                            With .LekarVystavil
                                                pStr = RtbStr(pStr, "LekarVystavil NazevPzs", .NazevPzs.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil IcoPzs", .IcoPzs.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil IczPzs", .IczPzs.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil Icpe", .Icpe.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil JmenoLekare", .JmenoLekare.ToSql)
                                            End With
                                            End If
                                            If .OpravnePodani = PriznakType.A Then
                                                pStr = RtbStr(pStr, "Opravné podání", "ANO")
                                            ElseIf .OpravnePodani = PriznakType.N Then
                                                pStr = RtbStr(pStr, "Opravné podání", "NE")
                                            End If
                                        End With
                                        End If
                                        If .AktivniIcpe = PriznakType.A Then
                                            pStr = RtbStr(pStr, "AktivniIcpe", "ANO")
                                        ElseIf .AktivniIcpe = PriznakType.N Then
                                            pStr = RtbStr(pStr, "AktivniIcpe", "NE")
                                        End If
                                        Dim datS As String = Convert.ToString(.DatumPrijeti)
                                        If Platne_Datum(datS) Then
                                            pStr = RtbStr(pStr, "Datum prijeti", Format(.DatumPrijeti, "dd.MM.yyyy"))
                                        Else
                                            pStr = RtbStr(pStr, "Datum prijeti", "")
                                        End If

                                        If Not IsNothing(.StavZpracovani) Then
                                            With .StavZpracovani
                                                datS = Convert.ToString(.CasZmeny)
                                                If Platne_Datum(datS) Then
                                                    pStr = RtbStr(pStr, "Čas změny", Format(.CasZmeny, "dd.MM.yyyy"))
                                                Else
                                                    pStr = RtbStr(pStr, "Čas změny", "")
                                                End If
                                                pStr = RtbStr(pStr, "Poznamka", .Poznamka.ToSql)
                                                pStr = RtbStr(pStr, "StavPodani", .StavPodani.ToSql)
                                            End With
                                        End If
                                    End With
                                End If
                            End With

                            ' The window title is the operation code followed by dots. The colour
                            ' is whatever Zapis_GcFileAnswerTmp left in _rtfBackColor.
                            ShowFormRtbTest(Dej_KodSluzbyNp(MyCInt(npVratPodani.HlavickaNp.TypSluzby)) & "    ...", pStr, _rtfBackColor)
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Np_VratDetailPodani")
        Finally
            ' Runs after the Catch as well, so the client is closed or aborted on every path.
            Zavri_Klienta(sklSl)
        End Try

    End Sub

    ''' <summary>
    ''' Service 2 request: the shared header plus IcpE and the decision number. It has no paging and
    ''' no filters.
    ''' </summary>
    Private Shared Function Fill_IkreNpVratDetailPripadu(ByRef npVratPodani As TypNpVratPodani) As IkreNpVratDetailPripaduType
        Dim data As New IkreNpVratDetailPripaduType
        Try
            With data
                If Je_Text(npVratPodani.HlavickaNp.VerzeDr) Then
                    .verzeSluzby = npVratPodani.HlavickaNp.VerzeDr
                End If

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npVratPodani.HlavickaNp)

                .PozadavekData = New IkreNpVratDetailPripaduDataType
                With .PozadavekData
                    .Icpe = npVratPodani.HlavickaNp.IcpE
                    .CisloRozhodnuti = npVratPodani.CisloRozhodnuti
                End With
            End With

            Return data
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpVratDetailPripadu")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Service 2 call. It follows the same sequence and checks as Send_Np_VratDetailPodani, but
    ''' calls the case-detail operation and passes its reply in the second writer slot.
    ''' </summary>
    Private Shared Sub Send_Np_VratDetailPripadu(ByRef npVratPodani As TypNpVratPodani)
        Dim sklOdp As IkreNpVratDetailPripaduOdpovedType = Nothing
        Dim sklSl As New IkreNpVratPodaniPortTypev1Client
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try
            ' ' certifikát pak vložen jako parametr elementu X.509Certifikát (SOAP hlavička) pro všechny požadavky do ÚSŽ
            sklSl.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, npVratPodani.HlavickaNp.SuklSn)

            Dim requestVratDetailPripad As IkreNpVratDetailPripaduType = Fill_IkreNpVratDetailPripadu(npVratPodani)

            If IsNothing(requestVratDetailPripad) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpVratDetailPripadu", "Send_Np_VratDetailPripadu")
            Else
                sklOdp = sklSl.IkreNpVratDetailPripadu(requestVratDetailPripad)
                If IsNothing(sklOdp) Then
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratDetailPripadu")
                Else
                    If IsNothing(sklOdp.OdpovedHlavicka) OrElse
                       IsNothing(sklOdp.AplikacniStatus) OrElse
                       IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo) OrElse
                       IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo.Status) Then

                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratDetailPripadu")

                    Else
                        Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default) 'nutno přepsat "w"
                            ' The reply goes in the second parameter so that only the case-detail
                            ' block of the writer runs.
                            Zapis_GcFileAnswerTmp("Send_Np_VratDetailPripadu", Nothing, sklOdp, Nothing, fw)

                            fw.Close()
                        End Using

                        If GlobalParams.HlaAll Then
                            Dim pStr As String = ""
                            With sklOdp
                                Pis_Vysledky_FrmRtb(pStr, .OdpovedHlavicka.OdpovedInfo.Status, .AplikacniStatus)

                                pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & ControlChars.NewLine
                                With npVratPodani.HlavickaNp
                                    pStr = RtbStr(pStr, "SÚKLcert SN", .SuklSn.ToSql)
                                    pStr = RtbStr(pStr, "VerzeDr služby", .VerzeDr.ToSql)
                                    pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                    pStr = RtbStr(pStr, "IČPE", .IcpE.ToSql)
                                    pStr = RtbStr(pStr, "Název ordinace", .NazOrd.ToSql)
                                    pStr = RtbStr(pStr, "IČO", .Ico.ToSql)
                                    pStr = RtbStr(pStr, "Kód služby", sklOdp.OdpovedHlavicka.KodSluzby.ToSql)
                                    If Not IsNothing(sklOdp.OdpovedHlavicka.PozadavekInfo) Then
                                        pStr = RtbStr(pStr, "Čas odeslání", sklOdp.OdpovedHlavicka.PozadavekInfo.Cas)
                                        pStr = RtbStr(pStr, "Vstup.kanál(6=B2B)", sklOdp.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                        pStr = RtbStr(pStr, "Výstup.kanál(6=B2B)", sklOdp.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                    End If
                                    If Not IsNothing(sklOdp.OdpovedHlavicka.KlientInfo) Then pStr = RtbStr(pStr, "Typ klienta(4=PZS)", sklOdp.OdpovedHlavicka.KlientInfo.TypKlienta)

                                    pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY (data):  ----------------------------" & ControlChars.NewLine
                                    ' Service 2 sends only the decision number as data, so that is
                                    ' the only data value listed as sent.
                                    pStr = RtbStr(pStr, "CisloRozhodnuti", npVratPodani.CisloRozhodnuti.ToSql)
                                End With

                                Dim ikodp As IkreNpVratDetailPripaduOdpovedType = sklOdp
                                pStr = pStr & "  ---------------------  VRÁCENÉ HODNOTY:  ----------------------------" & ControlChars.NewLine
                                pStr = RtbStr(pStr, "VerzeDr služby", ikodp.verzeSluzby.ToSql)
                                If Not IsNothing(ikodp.OdpovedHlavicka) Then
                                    With ikodp.OdpovedHlavicka
                                        pStr = RtbStr(pStr, "Kód služby", .KodSluzby.ToSql)
                                        If Not IsNothing(.PozadavekInfo) Then
                                            With .PozadavekInfo
                                                pStr = RtbStr(pStr, "Čas požadavku", .Cas)
                                                pStr = RtbStr(pStr, "DuvodUcel", .DuvodUcel.ToSql)
                                                pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                            End With
                                        End If
                                        If Not IsNothing(.KlientInfo) Then
                                            With .KlientInfo
                                                pStr = RtbStr(pStr, "ID datové schránky", .IdentifikatorDatoveSchranky.ToSql)
                                                pStr = RtbStr(pStr, "Jméno uživatele", .JmenoUzivatele.ToSql)
                                                pStr = RtbStr(pStr, "ID klienta", .KlientId.ToSql)
                                                If Not IsNothing(.OrganizaceInfo) Then
                                                    With .OrganizaceInfo
                                                        pStr = RtbStr(pStr, "Číslo certifikátu", .CisloCertifikatu.ToSql)
                                                        pStr = RtbStr(pStr, "IČO", .ICO.ToSql)
                                                        pStr = RtbStr(pStr, "Název organizace", .NazevOrganizace.ToSql)
                                                        pStr = RtbStr(pStr, "Variabilní symbol", .VariabilniSymbol.ToSql)
                                                    End With
                                                End If
                                            End With
                                        End If
                                        If Not IsNothing(.OdpovedInfo) Then
                                            With .OdpovedInfo
                                                If Not IsNothing(.Cas) Then pStr = RtbStr(pStr, "Čas odpovědi", .Cas)
                                                pStr = RtbStr(pStr, "ID požadavku", .PozadavekId.ToSql)
                                                pStr = RtbStr(pStr, "ID odpovědi", .OdpovedId.ToSql)
                                            End With
                                        End If
                                        pStr = RtbStr(pStr, "Jednotné evid. číslo", .JednotneEvidencniCislo.ToSql)
                                    End With
                                End If

                                pStr = pStr & "  ---------------------  VRÁCENÉ HODNOTY: (data)  ---------------------" & ControlChars.NewLine
                                If Not IsNothing(ikodp.OdpovedData) Then
                                    With ikodp.OdpovedData
                                        ' Case-detail data has no dates. Only the Item fields, the
                                        ' active-ICPE flag and the case state are shown.
                                        If Not IsNothing(.Item) Then
                                        With .Item
                                            pStr = RtbStr(pStr, "CisloRozhodnuti", .CisloRozhodnuti.ToSql)
                                            pStr = RtbStr(pStr, "KodOssz", .KodOssz.ToSql)
                                            If Not IsNothing(.LekarVystavil) Then
                                            With .LekarVystavil
                                                pStr = RtbStr(pStr, "LekarVystavil NazevPzs", .NazevPzs.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil IcoPzs", .IcoPzs.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil IczPzs", .IczPzs.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil Icpe", .Icpe.ToSql)
                                                pStr = RtbStr(pStr, "LekarVystavil JmenoLekare", .JmenoLekare.ToSql)
                                            End With
                                            End If
                                        End With
                                        End If

                                        If .AktivniIcpe = PriznakType.A Then
                                            pStr = RtbStr(pStr, "AktivniIcpe", "ANO")
                                        ElseIf .AktivniIcpe = PriznakType.N Then
                                            pStr = RtbStr(pStr, "AktivniIcpe", "NE")
                                        End If
                                        pStr = RtbStr(pStr, "StavPripadu", .StavPripadu.ToSql)
                                    End With
                                End If
                            End With

                            ShowFormRtbTest(Dej_KodSluzbyNp(MyCInt(npVratPodani.HlavickaNp.TypSluzby)) & "    ...", pStr, _rtfBackColor)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Np_VratDetailPripadu")
        Finally
            Zavri_Klienta(sklSl)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the preview text for list replies and is shared by services 3, 4 and 5. It prints
    ''' every input field and all eight plus four flags, whichever service used them. Each
    ''' submission or case is shown as a labelled block closed by a separator line. On an exception
    ''' it shows a message box and returns "", so the caller opens an empty preview.
    ''' </summary>
    Private Shared Function PStr_VratPodaniOdpoved_FrmRtb(ByRef npVratPodani As TypNpVratPodani, ByRef response As IkreNpVratPodaniOdpovedType) As String
        ' ' IkreNpVratPodaniDleCislaRozhodnuti  -  Volá podání nemocenské podle konkrétního čísla rozhodnutí
        ' '                                         operace (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)
        ' ' IkreNpVratPodaniDleIcpe  - Volá podání podle ICP-E lékaře, který je vystavil, typu podání nemocenské
        ' '                                              a druh dávky nemocenské (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)
        ' ' IkreNpVratPodaniDleRc  - Volá podání nemocenské podle rodného čísla pojištěnce, typu podání nemocenské a druhu nemocenské (PDP1, PDP2, PDP, RPOR, RPOD, RPOP, PTNP, PHDZD, HOLNP)

        Dim pStr As String = ""
        Dim datS As String

        Try
            With response
                ' OdpovedHlavicka and its status are used without checks here; every caller has
                ' already tested them for Nothing.
                Pis_Vysledky_FrmRtb(pStr, .OdpovedHlavicka.OdpovedInfo.Status, .AplikacniStatus)

                pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & ControlChars.NewLine
                With npVratPodani.HlavickaNp
                    pStr = RtbStr(pStr, "SÚKLcert SN", .SuklSn.ToSql)
                    pStr = RtbStr(pStr, "VerzeDr služby", .VerzeDr.ToSql)
                    pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                    pStr = RtbStr(pStr, "IČPE", .IcpE.ToSql)
                    pStr = RtbStr(pStr, "Název ordinace", .NazOrd.ToSql)
                    pStr = RtbStr(pStr, "IČO", .Ico.ToSql)
                    pStr = RtbStr(pStr, "Kód služby", response.OdpovedHlavicka.KodSluzby.ToSql)
                    If Not IsNothing(response.OdpovedHlavicka.PozadavekInfo) Then
                        pStr = RtbStr(pStr, "Čas odeslání", response.OdpovedHlavicka.PozadavekInfo.Cas)
                        pStr = RtbStr(pStr, "Vstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                        pStr = RtbStr(pStr, "Výstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                    End If
                    If Not IsNothing(response.OdpovedHlavicka.KlientInfo) Then pStr = RtbStr(pStr, "Typ klienta(4=PZS)", response.OdpovedHlavicka.KlientInfo.TypKlienta)

                    pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY (data):  ----------------------------" & ControlChars.NewLine
                    pStr = RtbStr(pStr, "IdPodani", npVratPodani.IdPodani.ToSql)
                    pStr = RtbStr(pStr, "CisloRozhodnuti", npVratPodani.CisloRozhodnuti.ToSql)
                    pStr = RtbStr(pStr, "Rodné číslo", npVratPodani.Rc.ToSql)
                    ' The labels give the meaning of each flag position, for example position 3 is
                    ' PDP and benefit position 2 is T.
                    pStr = RtbStr(pStr, "TypPodani RPDP1", npVratPodani.TypPodani.Podani(1).ToSql)
                    pStr = RtbStr(pStr, "TypPodani RPDP2", npVratPodani.TypPodani.Podani(2).ToSql)
                    pStr = RtbStr(pStr, "TypPodani PDP", npVratPodani.TypPodani.Podani(3).ToSql)
                    pStr = RtbStr(pStr, "TypPodani RPOP1", npVratPodani.TypPodani.Podani(4).ToSql)
                    pStr = RtbStr(pStr, "TypPodani RPOP2", npVratPodani.TypPodani.Podani(5).ToSql)
                    pStr = RtbStr(pStr, "TypPodani PTNP", npVratPodani.TypPodani.Podani(6).ToSql)
                    pStr = RtbStr(pStr, "TypPodani PHDZD", npVratPodani.TypPodani.Podani(7).ToSql)
                    pStr = RtbStr(pStr, "TypPodani HOLNP", npVratPodani.TypPodani.Podani(8).ToSql)
                    pStr = RtbStr(pStr, "Druh dávky M", npVratPodani.DruhDavky.Davka(1).ToSql)
                    pStr = RtbStr(pStr, "Druh dávky T", npVratPodani.DruhDavky.Davka(2).ToSql)
                    pStr = RtbStr(pStr, "Druh dávky N", npVratPodani.DruhDavky.Davka(3).ToSql)
                    pStr = RtbStr(pStr, "Druh dávky L", npVratPodani.DruhDavky.Davka(4).ToSql)

                End With

                Dim ikodp As IkreNpVratPodaniOdpovedType = response
                pStr = pStr & "  ---------------------  VRÁCENÉ HODNOTY:  ----------------------------" & ControlChars.NewLine
                pStr = RtbStr(pStr, "VerzeDr služby", ikodp.verzeSluzby.ToSql)
                If Not IsNothing(ikodp.OdpovedHlavicka) Then
                    With ikodp.OdpovedHlavicka
                        pStr = RtbStr(pStr, "Kód služby", .KodSluzby.ToSql)
                        If Not IsNothing(.PozadavekInfo) Then
                            With .PozadavekInfo
                                pStr = RtbStr(pStr, "Čas požadavku", .Cas)
                                pStr = RtbStr(pStr, "DuvodUcel", .DuvodUcel.ToSql)
                                pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                            End With
                        End If
                        If Not IsNothing(.KlientInfo) Then
                            With .KlientInfo
                                pStr = RtbStr(pStr, "ID datové schránky", .IdentifikatorDatoveSchranky.ToSql)
                                pStr = RtbStr(pStr, "Jméno uživatele", .JmenoUzivatele.ToSql)
                                pStr = RtbStr(pStr, "ID klienta", .KlientId.ToSql)
                                If Not IsNothing(.OrganizaceInfo) Then
                                    With .OrganizaceInfo
                                        pStr = RtbStr(pStr, "Číslo certifikátu", .CisloCertifikatu.ToSql)
                                        pStr = RtbStr(pStr, "IČO", .ICO.ToSql)
                                        pStr = RtbStr(pStr, "Název organizace", .NazevOrganizace.ToSql)
                                        pStr = RtbStr(pStr, "Variabilní symbol", .VariabilniSymbol.ToSql)
                                    End With
                                End If
                            End With
                        End If
                        If Not IsNothing(.OdpovedInfo) Then
                            With .OdpovedInfo
                                If Not IsNothing(.Cas) Then pStr = RtbStr(pStr, "Čas odpovědi", .Cas)
                                pStr = RtbStr(pStr, "ID požadavku", .PozadavekId.ToSql)
                                pStr = RtbStr(pStr, "ID odpovědi", .OdpovedId.ToSql)
                            End With
                        End If
                        pStr = RtbStr(pStr, "Jednotné evid. číslo", .JednotneEvidencniCislo.ToSql)
                    End With
                End If

                If Not IsNothing(ikodp.OdpovedData) Then
                    With ikodp.OdpovedData
                        pStr = pStr & "  ----------------------------------------------------------" & ControlChars.NewLine
                        ' The total record count as the server returned it, shown before the
                        ' individual records.
                        pStr = RtbStr(pStr, "CelkovyPocetZaznamu", .CelkovyPocetZaznamu.ToSql)

                        pStr = pStr & "  ----------------------------------------------------------" & ControlChars.NewLine

                        If Not IsNothing(.PodaniNp) Then
                            For Each itemPodani In .PodaniNp
                                If Not IsNothing(itemPodani) Then
                                    With itemPodani
                                        pStr = RtbStr(pStr, "PODÁNÍ", "")
                                        pStr = RtbStr(pStr, "idPodani", .IdPodani.ToSql)
                                        ' Enum values are turned into names for display. An
                                        ' unlisted value prints nothing here, while Answer.tmp
                                        ' uses MyStr instead.
                                        If .TypPodani = TypPodaniNpType.RPDP1 Then
                                            pStr = RtbStr(pStr, "TypPodani", "RPDP1")
                                        ElseIf .TypPodani = TypPodaniNpType.RPDP2 Then
                                            pStr = RtbStr(pStr, "TypPodani", "RPDP2")
                                        ElseIf .TypPodani = TypPodaniNpType.PDP Then
                                            pStr = RtbStr(pStr, "TypPodani", "PDP")
                                        ElseIf .TypPodani = TypPodaniNpType.RPOP1 Then
                                            pStr = RtbStr(pStr, "TypPodani", "RPOP1")
                                        ElseIf .TypPodani = TypPodaniNpType.RPOP2 Then
                                            pStr = RtbStr(pStr, "TypPodani", "RPOP2")
                                        ElseIf .TypPodani = TypPodaniNpType.PTNP Then
                                            pStr = RtbStr(pStr, "TypPodani", "PTNP")
                                        ElseIf .TypPodani = TypPodaniNpType.PHDZD Then
                                            pStr = RtbStr(pStr, "TypPodani", "PHDZD")
                                        ElseIf .TypPodani = TypPodaniNpType.HOLNP Then
                                            pStr = RtbStr(pStr, "TypPodani", "HOLNP")
                                        End If
                                        If .DruhDavkyNp = DruhDavkyNpType.N Then
                                            pStr = RtbStr(pStr, "Druh dávky", "RPOP")
                                        ElseIf .DruhDavkyNp = DruhDavkyNpType.L Then
                                            pStr = RtbStr(pStr, "Druh dávky", "RPDP")
                                        ElseIf .DruhDavkyNp = DruhDavkyNpType.M Then
                                            pStr = RtbStr(pStr, "Druh dávky", "PDP")
                                        ElseIf .DruhDavkyNp = DruhDavkyNpType.T Then
                                            pStr = RtbStr(pStr, "Druh dávky", "PHDZD")
                                        End If

                                        pStr = RtbStr(pStr, "CisloRozhodnuti", .CisloRozhodnuti.ToSql)
                                        pStr = RtbStr(pStr, "Rodné číslo", .RodneCislo.ToSql)
                                        pStr = RtbStr(pStr, "Jméno", .Jmeno.ToSql)
                                        pStr = RtbStr(pStr, "Příjmení", .Prijmeni.ToSql)
                                        pStr = RtbStr(pStr, "Stav podání", .StavPodani.ToSql)

                                        datS = Convert.ToString(.DatumVystaveni)
                                        If Platne_Datum(datS) Then
                                            pStr = RtbStr(pStr, "Datum vystavení", Format(.DatumVystaveni, "dd.MM.yyyy"))
                                        Else
                                            pStr = RtbStr(pStr, "Datum vystavení", "")
                                        End If

                                        datS = Convert.ToString(.DatumPrijeti)
                                        If Platne_Datum(datS) Then
                                            pStr = RtbStr(pStr, "Datum přijeti", Format(.DatumPrijeti, "dd.MM.yyyy"))
                                        Else
                                            pStr = RtbStr(pStr, "Datum přijeti", "")
                                        End If

                                        If .OpravnePodani = PriznakType.A Then
                                            pStr = RtbStr(pStr, "Opravné podání", "ANO")
                                        ElseIf .OpravnePodani = PriznakType.N Then
                                            pStr = RtbStr(pStr, "Opravné podání", "NE")
                                        End If
                                        ' A separator after each record keeps consecutive
                                        ' submissions visually apart in the preview.
                                        pStr = pStr & "  ----------------------------------------------------------" & ControlChars.NewLine
                                    End With
                                End If
                            Next
                        End If
                        If Not IsNothing(.PripadNp) Then
                            For Each itemPripad In .PripadNp
                                If Not IsNothing(itemPripad) Then
                                    With itemPripad
                                        pStr = RtbStr(pStr, "PŘÍPAD", "")
                                        If .DruhDavkyNp = DruhDavkyNpType.N Then
                                            pStr = RtbStr(pStr, "Druh dávky", "RPOP")
                                        ElseIf .DruhDavkyNp = DruhDavkyNpType.L Then
                                            pStr = RtbStr(pStr, "Druh dávky", "RPDP")
                                        ElseIf .DruhDavkyNp = DruhDavkyNpType.M Then
                                            pStr = RtbStr(pStr, "Druh dávky", "PDP")
                                        ElseIf .DruhDavkyNp = DruhDavkyNpType.T Then
                                            pStr = RtbStr(pStr, "Druh dávky", "PHDZD")
                                        End If
                                        pStr = RtbStr(pStr, "CisloRozhodnuti", .CisloRozhodnuti.ToSql)
                                        pStr = RtbStr(pStr, "Rodné číslo", .RodneCislo.ToSql)
                                        pStr = RtbStr(pStr, "Jméno", .Jmeno.ToSql)
                                        pStr = RtbStr(pStr, "Příjmení", .Prijmeni.ToSql)
                                        datS = Convert.ToString(.DatumPapirovehoPodani)
                                        If Platne_Datum(datS) Then
                                            pStr = RtbStr(pStr, "Datum papírového podání", Format(.DatumPapirovehoPodani, "dd.MM.yyyy"))
                                        Else
                                            pStr = RtbStr(pStr, "Datum papírového podání", "")
                                        End If

                                        datS = Convert.ToString(.DatumStorna)
                                        If Platne_Datum(datS) Then
                                            pStr = RtbStr(pStr, "Datum storna", Format(.DatumStorna, "dd.MM.yyyy"))
                                        Else
                                            pStr = RtbStr(pStr, "Datum storna", "")
                                        End If

                                        pStr = RtbStr(pStr, "Stav případu", .StavPripadu.ToSql)
                                        pStr = pStr & "  ----------------------------------------------------------" & ControlChars.NewLine
                                    End With
                                End If

                            Next
                        End If
                    End With
                End If

            End With

            Return pStr
        Catch ex As Exception
            ' After the message box, control falls through to Return "", so a failure still yields
            ' a string.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "PStr_VratPodaniOdpoved_FrmRtb")
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Service 3 request: IcpE, the decision number, an optional submission-type filter, and paging
    ''' with sort order.
    ''' </summary>
    Private Shared Function Fill_IkreNpVratPodaniDleCislaRozhodnuti(ByRef npVratPodani As TypNpVratPodani) As IkreNpVratPodaniDleCislaRozhodnutiType
        Dim data As New IkreNpVratPodaniDleCislaRozhodnutiType
        Try
            With data
                If Je_Text(npVratPodani.HlavickaNp.VerzeDr) Then
                    .verzeSluzby = npVratPodani.HlavickaNp.VerzeDr
                End If

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npVratPodani.HlavickaNp)

                .PozadavekData = New IkreNpVratPodaniDleCislaRozhodnutiDataType
                With .PozadavekData
                    .Icpe = npVratPodani.HlavickaNp.IcpE
                    .CisloRozhodnuti = npVratPodani.CisloRozhodnuti

                    ' And binds tighter than Or, so the test is "all eight are 1" or "all eight
                    ' are 0". Either way TypPodani is left unset and the request carries no type
                    ' filter.
                    If npVratPodani.TypPodani.Podani(1) = "1" And npVratPodani.TypPodani.Podani(2) = "1" And npVratPodani.TypPodani.Podani(3) = "1" And npVratPodani.TypPodani.Podani(4) = "1" And
                       npVratPodani.TypPodani.Podani(5) = "1" And npVratPodani.TypPodani.Podani(6) = "1" And npVratPodani.TypPodani.Podani(7) = "1" And npVratPodani.TypPodani.Podani(8) = "1" Or
                       npVratPodani.TypPodani.Podani(1) = "0" And npVratPodani.TypPodani.Podani(2) = "0" And npVratPodani.TypPodani.Podani(3) = "0" And npVratPodani.TypPodani.Podani(4) = "0" And
                       npVratPodani.TypPodani.Podani(5) = "0" And npVratPodani.TypPodani.Podani(6) = "0" And npVratPodani.TypPodani.Podani(7) = "0" And npVratPodani.TypPodani.Podani(8) = "0" Then

                    Else

                        ' Two passes: the first counts the "1" flags, the second fills them in.
                        ' pocet starts at -1, so it ends at count minus one, which is the upper
                        ' bound ReDim needs. If no flag is "1" but the set is not all "0" (for
                        ' example a stray "2"), pocet stays -1 and ReDim creates an empty array.
                        Dim pocet As Integer = -1

                        For i = 1 To 8
                            If npVratPodani.TypPodani.Podani(i) = "1" Then pocet += 1
                        Next

                        ReDim .TypPodani(pocet)
                        pocet = -1
                        For i = 1 To 8
                            If npVratPodani.TypPodani.Podani(i) = "1" Then
                                pocet += 1
                                ' Flag position i becomes enum value i-1, which assumes positions
                                ' 1-8 line up with values 0-7. Example: flags 3 and 7 set gives
                                ' pocet 1, two elements, values 2 and 6.
                                .TypPodani(pocet) = i - 1

                            End If
                        Next

                    End If

                    ' Requests the first page of up to 1000 records, sorted by issue date
                    ' ascending. Start and Pocet are set as strings.
                    .Strankovani = New StrankovaniType
                    With .Strankovani
                        .Start = "1"
                        .Pocet = "1000"

                        .Trideni = New TrideniType
                        With .Trideni
                            .Atribut = "DATUMVYSTAVENI"
                            .Vzestupne = True
                        End With
                    End With
                End With
            End With

            Return data
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpVratPodaniDleCislaRozhodnuti")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Service 3 call. It has the same sequence as the detail services, but the preview text comes
    ''' from PStr_VratPodaniOdpoved_FrmRtb.
    ''' </summary>
    Private Shared Sub Send_Np_VratPodaniDleCislaRozhodnuti(ByRef npVratPodani As TypNpVratPodani)
        Dim sklOdp As IkreNpVratPodaniOdpovedType = Nothing
        Dim sklSl As New IkreNpVratPodaniPortTypev1Client
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try
            ' ' certifikát pak vložen jako parametr elementu X.509Certifikát (SOAP hlavička) pro všechny požadavky do ÚSŽ
            sklSl.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, npVratPodani.HlavickaNp.SuklSn)

            Dim requestPodleCislaRozhod As IkreNpVratPodaniDleCislaRozhodnutiType = Fill_IkreNpVratPodaniDleCislaRozhodnuti(npVratPodani)

            If IsNothing(requestPodleCislaRozhod) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpVratPodaniDleCislaRozhodnuti", "Send_Np_VratPodaniDleCislaRozhodnuti")
            Else
                sklOdp = sklSl.IkreNpVratPodaniDleCislaRozhodnuti(requestPodleCislaRozhod)

                If IsNothing(sklOdp.OdpovedHlavicka) OrElse
                   IsNothing(sklOdp.AplikacniStatus) OrElse
                   IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo) OrElse
                   IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo.Status) Then

                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratPodaniDleCislaRozhodnuti")

                Else
                    Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default) 'nutno přepsat "w"
                        ' The reply goes in the third parameter, the list block that services 4
                        ' and 5 also use.
                        Zapis_GcFileAnswerTmp("Send_Np_VratPodaniDleCislaRozhodnuti", Nothing, Nothing, sklOdp, fw)
                        fw.Close()
                    End Using

                    If GlobalParams.HlaAll Then
                        Dim pStr As String = PStr_VratPodaniOdpoved_FrmRtb(npVratPodani, sklOdp)
                        ShowFormRtbTest(Dej_KodSluzbyNp(MyCInt(npVratPodani.HlavickaNp.TypSluzby)) & "    ...", pStr, _rtfBackColor)
                    End If

                End If
            End If
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Np_VratPodaniDleCislaRozhodnuti")
        Finally
            Zavri_Klienta(sklSl)
        End Try
    End Sub

    ''' <summary>
    ''' Service 4 request: IcpE identifies the issuing doctor. Submission-type and benefit-kind
    ''' filters are optional, and paging matches service 3.
    ''' </summary>
    Private Shared Function Fill_IkreNpVratPodaniDleIcpE(ByRef npVratPodani As TypNpVratPodani) As IkreNpVratPodaniDleIcpeType
        Dim data As New IkreNpVratPodaniDleIcpeType
        Try
            With data
                If Je_Text(npVratPodani.HlavickaNp.VerzeDr) Then
                    .verzeSluzby = npVratPodani.HlavickaNp.VerzeDr
                End If

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npVratPodani.HlavickaNp)

                .PozadavekData = New IkreNpVratPodaniDleIcpeDataType
                With .PozadavekData
                    .Icpe = npVratPodani.HlavickaNp.IcpE
                    If npVratPodani.TypPodani.Podani(1) = "1" And npVratPodani.TypPodani.Podani(2) = "1" And npVratPodani.TypPodani.Podani(3) = "1" And npVratPodani.TypPodani.Podani(4) = "1" And
                       npVratPodani.TypPodani.Podani(5) = "1" And npVratPodani.TypPodani.Podani(6) = "1" And npVratPodani.TypPodani.Podani(7) = "1" And npVratPodani.TypPodani.Podani(8) = "1" Or
                       npVratPodani.TypPodani.Podani(1) = "0" And npVratPodani.TypPodani.Podani(2) = "0" And npVratPodani.TypPodani.Podani(3) = "0" And npVratPodani.TypPodani.Podani(4) = "0" And
                       npVratPodani.TypPodani.Podani(5) = "0" And npVratPodani.TypPodani.Podani(6) = "0" And npVratPodani.TypPodani.Podani(7) = "0" And npVratPodani.TypPodani.Podani(8) = "0" Then

                    Else

                        Dim pocet As Integer = -1

                        For i = 1 To 8
                            If npVratPodani.TypPodani.Podani(i) = "1" Then pocet += 1
                        Next

                        ReDim .TypPodani(pocet)
                        pocet = -1
                        For i = 1 To 8
                            If npVratPodani.TypPodani.Podani(i) = "1" Then
                                pocet += 1
                                .TypPodani(pocet) = i - 1

                            End If
                        Next
                    End If

                    ' The same all-or-none rule for the four benefit-kind flags: all "1" or all
                    ' "0" sends no DruhDavkyNp filter.
                    If npVratPodani.DruhDavky.Davka(1) = "1" And npVratPodani.DruhDavky.Davka(2) = "1" And npVratPodani.DruhDavky.Davka(3) = "1" And npVratPodani.DruhDavky.Davka(4) = "1" Or
                       npVratPodani.DruhDavky.Davka(1) = "0" And npVratPodani.DruhDavky.Davka(2) = "0" And npVratPodani.DruhDavky.Davka(3) = "0" And npVratPodani.DruhDavky.Davka(4) = "0" Then

                    Else

                        ' Example: only flag 3 is "1". pocet ends at 0, ReDim makes one element,
                        ' and it gets value 2.
                        Dim pocet As Integer = -1

                        For i = 1 To 4
                            If npVratPodani.DruhDavky.Davka(i) = "1" Then pocet += 1
                        Next

                        ReDim .DruhDavkyNp(pocet)
                        pocet = -1
                        For i = 1 To 4
                            If npVratPodani.DruhDavky.Davka(i) = "1" Then
                                pocet += 1
                                ' Benefit position i becomes enum value i-1, the same offset as
                                ' the type filter.
                                .DruhDavkyNp(pocet) = i - 1
                            End If
                        Next
                    End If

                    .Strankovani = New StrankovaniType
                    With .Strankovani
                        .Start = "1"
                        .Pocet = "1000"

                        .Trideni = New TrideniType
                        With .Trideni
                            .Atribut = "DATUMVYSTAVENI"
                            .Vzestupne = True
                        End With
                    End With
                End With
            End With

            Return data
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpVratPodaniDleIcpE")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Service 4 call, with the same sequence and list-reply handling as service 3.
    ''' </summary>
    Private Shared Sub Send_Np_VratPodaniDleIcpE(ByRef npVratPodani As TypNpVratPodani)
        Dim sklOdp As IkreNpVratPodaniOdpovedType = Nothing
        Dim sklSl As New IkreNpVratPodaniPortTypev1Client
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try
            ' ' certifikát pak vložen jako parametr elementu X.509Certifikát (SOAP hlavička) pro všechny požadavky do ÚSŽ
            sklSl.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, npVratPodani.HlavickaNp.SuklSn)

            Dim requestPodleIcpe As IkreNpVratPodaniDleIcpeType = Fill_IkreNpVratPodaniDleIcpE(npVratPodani)

            If IsNothing(requestPodleIcpe) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpVratPodaniDleIcpE", "Send_Np_VratPodaniDleIcpE")
            Else
                sklOdp = sklSl.IkreNpVratPodaniDleIcpe(requestPodleIcpe)

                If IsNothing(sklOdp.OdpovedHlavicka) OrElse
                   IsNothing(sklOdp.AplikacniStatus) OrElse
                   IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo) OrElse
                   IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo.Status) Then

                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratPodaniDleIcpE")

                Else
                    Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default) 'nutno přepsat "w"
                        Zapis_GcFileAnswerTmp("Send_Np_VratPodaniDleIcpE", Nothing, Nothing, sklOdp, fw)

                        fw.Close()
                    End Using

                    If GlobalParams.HlaAll Then
                        Dim pStr As String = PStr_VratPodaniOdpoved_FrmRtb(npVratPodani, sklOdp)
                        ShowFormRtbTest(Dej_KodSluzbyNp(MyCInt(npVratPodani.HlavickaNp.TypSluzby)) & "    ...", pStr, _rtfBackColor)
                    End If
                End If
            End If
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Np_VratPodaniDleIcpE")
        Finally
            Zavri_Klienta(sklSl)
        End Try
    End Sub

    ''' <summary>
    ''' Service 5 request: like service 4, plus the birth number from Rc as RodneCislo.
    ''' </summary>
    Private Shared Function Fill_IkreNpVratPodaniDleRc(ByRef npVratPodani As TypNpVratPodani) As IkreNpVratPodaniDleRcType
        Dim data As New IkreNpVratPodaniDleRcType
        Try
            With data
                If Je_Text(npVratPodani.HlavickaNp.VerzeDr) Then
                    .verzeSluzby = npVratPodani.HlavickaNp.VerzeDr
                End If

                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npVratPodani.HlavickaNp)

                .PozadavekData = New IkreNpVratPodaniDleRcDataType
                With .PozadavekData
                    .Icpe = npVratPodani.HlavickaNp.IcpE
                    .RodneCislo = npVratPodani.Rc

                    If npVratPodani.TypPodani.Podani(1) = "1" And npVratPodani.TypPodani.Podani(2) = "1" And npVratPodani.TypPodani.Podani(3) = "1" And npVratPodani.TypPodani.Podani(4) = "1" And
                       npVratPodani.TypPodani.Podani(5) = "1" And npVratPodani.TypPodani.Podani(6) = "1" And npVratPodani.TypPodani.Podani(7) = "1" And npVratPodani.TypPodani.Podani(8) = "1" Or
                       npVratPodani.TypPodani.Podani(1) = "0" And npVratPodani.TypPodani.Podani(2) = "0" And npVratPodani.TypPodani.Podani(3) = "0" And npVratPodani.TypPodani.Podani(4) = "0" And
                       npVratPodani.TypPodani.Podani(5) = "0" And npVratPodani.TypPodani.Podani(6) = "0" And npVratPodani.TypPodani.Podani(7) = "0" And npVratPodani.TypPodani.Podani(8) = "0" Then

                    Else
                        Dim pocet As Integer = -1

                        For i = 1 To 8
                            If npVratPodani.TypPodani.Podani(i) = "1" Then pocet += 1
                        Next

                        ReDim .TypPodani(pocet)
                        pocet = -1
                        For i = 1 To 8
                            If npVratPodani.TypPodani.Podani(i) = "1" Then
                                pocet += 1
                                .TypPodani(pocet) = i - 1
                            End If
                        Next
                    End If

                    If npVratPodani.DruhDavky.Davka(1) = "1" And npVratPodani.DruhDavky.Davka(2) = "1" And npVratPodani.DruhDavky.Davka(3) = "1" And npVratPodani.DruhDavky.Davka(4) = "1" Or
                       npVratPodani.DruhDavky.Davka(1) = "0" And npVratPodani.DruhDavky.Davka(2) = "0" And npVratPodani.DruhDavky.Davka(3) = "0" And npVratPodani.DruhDavky.Davka(4) = "0" Then

                    Else
                        Dim pocet As Integer = -1

                        For i = 1 To 4
                            If npVratPodani.DruhDavky.Davka(i) = "1" Then pocet += 1
                        Next

                        ReDim .DruhDavkyNp(pocet)
                        pocet = -1
                        For i = 1 To 4
                            If npVratPodani.DruhDavky.Davka(i) = "1" Then
                                pocet += 1
                                .DruhDavkyNp(pocet) = i - 1
                            End If
                        Next
                    End If

                    .Strankovani = New StrankovaniType
                    With .Strankovani
                        .Start = "1"
                        .Pocet = "1000"

                        .Trideni = New TrideniType
                        With .Trideni
                            .Atribut = "DATUMVYSTAVENI"
                            .Vzestupne = True
                        End With
                    End With
                End With
            End With

            Return data
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpVratPodaniDleRc")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Service 5 call, with the same sequence and list-reply handling as services 3 and 4.
    ''' </summary>
    Private Shared Sub Send_Np_VratPodaniDleRc(ByRef npVratPodani As TypNpVratPodani)
        Dim sklOdp As IkreNpVratPodaniOdpovedType = Nothing
        Dim sklSl As New IkreNpVratPodaniPortTypev1Client
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try
            ' ' certifikát pak vložen jako parametr elementu X.509Certifikát (SOAP hlavička) pro všechny požadavky do ÚSŽ
            sklSl.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, npVratPodani.HlavickaNp.SuklSn)

            Dim requestPodleRc As IkreNpVratPodaniDleRcType = Fill_IkreNpVratPodaniDleRc(npVratPodani)

            If IsNothing(requestPodleRc) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpVratPodaniDleRc", "Send_Np_VratPodaniDleRc")
            Else
                sklOdp = sklSl.IkreNpVratPodaniDleRc(requestPodleRc)
                If IsNothing(sklOdp.OdpovedHlavicka) OrElse
                   IsNothing(sklOdp.AplikacniStatus) OrElse
                   IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo) OrElse
                   IsNothing(sklOdp.OdpovedHlavicka.OdpovedInfo.Status) Then

                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratPodaniDleRc")

                Else
                    Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default) 'nutno přepsat "w"
                        Zapis_GcFileAnswerTmp("Send_Np_VratPodaniDleRc", Nothing, Nothing, sklOdp, fw)

                        fw.Close()
                    End Using

                    If GlobalParams.HlaAll Then
                        Dim pStr As String = PStr_VratPodaniOdpoved_FrmRtb(npVratPodani, sklOdp)
                        ShowFormRtbTest(Dej_KodSluzbyNp(MyCInt(npVratPodani.HlavickaNp.TypSluzby)) & "    ...", pStr, _rtfBackColor)
                    End If
                End If
            End If
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Np_VratPodaniDleRc")
        Finally
            Zavri_Klienta(sklSl)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the service client, or aborts it when closing fails.
    ''' </summary>
    Private Shared Sub Zavri_Klienta(ByVal sklSl As IkreNpVratPodaniPortTypev1Client)
        Try
            sklSl.Close()
        Catch ex As Exception
            sklSl.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Resets every string field to "" and every flag to "0". The flag arrays must already be
    ''' allocated by Initialize. An exception is reported in a message box only when HlaAll is set;
    ''' otherwise it is dropped.
    ''' </summary>
    Private Shared Sub Vynulovani_NpVratPodani(ByRef npVratPodani As TypNpVratPodani)
        Try
            With npVratPodani.HlavickaNp
                .TypSluzby = ""
                .SuklSn = ""
                .VerzeDr = ""
                .Popis = ""
                .IcpE = ""
                .NazOrd = ""
                .Ico = ""
            End With
            npVratPodani.IdPodani = ""
            npVratPodani.CisloRozhodnuti = ""
            npVratPodani.Rc = ""
            With npVratPodani.TypPodani
                For j = 1 To 8
                    .Podani(j) = "0"
                Next
            End With
            With npVratPodani.DruhDavky
                For j = 1 To 4
                    .Davka(j) = "0"
                Next
            End With
        Catch ex As Exception
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Fills npVratPodani with sample parameters for the given service number. It clears everything
    ''' first, takes header values from Hlavicka_Dpn, then sets the inputs that service needs.
    ''' Returns False when Hlavicka_Dpn fails or an exception occurs.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_NpVratPodani(ByRef npVratPodani As TypNpVratPodani, ByVal dilNp As Integer) As Boolean
        Try
            Vynulovani_NpVratPodani(npVratPodani)

            With npVratPodani
                With .HlavickaNp
                    ' Hlavicka_Dpn receives the header fields together with empty strings for the
                    ' arguments not used here. A False result abandons the sample fill.
                    If Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, "", .VerzeDr, "", "", "") Then
                        ' The service number is stored as text. Once it is written to and read
                        ' back from the file, it chooses the Send_* routine.
                        .TypSluzby = MyStr(dilNp, True)
                        .Popis = "QuadeDex;Medical;10.20/2025"
                    Else
                        Return False
                    End If
                End With

                Select Case dilNp
                    ' Each assignment replaces the one before it, so only the last value in each
                    ' case reaches NpVratPodani.tmp.
                    Case 1 'NpVratDetailPodani
                        .IdPodani = "0e625b0f-bfe7-4af8-9c99-f50c375fe88f"
                        .IdPodani = "eabeb376-8a7d-44cd-99ba-70fde035602d"
                        .IdPodani = "6fa4cbbf-982b-45dc-a487-e1ad64d8c449"
                        .IdPodani = "0b26804b-57c5-49f1-b185-70636b5d86f6"

                    Case 2
                        .CisloRozhodnuti = "95194460240918001N"
                        .CisloRozhodnuti = "2024112N"
                        .CisloRozhodnuti = "95194460241113001L"
                        .CisloRozhodnuti = "1234561N"
                        .CisloRozhodnuti = "2412122L"

                    Case 3
                        .CisloRozhodnuti = "95194460240918001N"
                        .CisloRozhodnuti = "58088287250124001N"
                        .CisloRozhodnuti = "58088287250124005N"
                        .CisloRozhodnuti = "58088287250124007L"
                        .CisloRozhodnuti = "73261760250108013L"
                        .CisloRozhodnuti = "73261760250108014L"
                        .CisloRozhodnuti = "73261760250109020N"
                        .CisloRozhodnuti = "1234561N"
                    Case 4
                        ' Benefit flag 1 (M) turns on type flag 3 (PDP), and benefit flag 2 (T)
                        ' turns on type flag 7 (PHDZD), following the preview labels.
                        If .DruhDavky.Davka(1) = "1" Then
                            .TypPodani.Podani(3) = "1"
                        End If
                        If .DruhDavky.Davka(2) = "1" Then
                            .TypPodani.Podani(7) = "1"
                        End If
                    Case 5
                        ' Service 5 also needs a birth number; the others leave Rc at "" from the
                        ' reset.
                        .Rc = "6752121112"
                        If .DruhDavky.Davka(1) = "1" Then
                            .TypPodani.Podani(3) = "1"
                        End If
                        If .DruhDavky.Davka(2) = "1" Then
                            .TypPodani.Podani(7) = "1"
                        End If
                End Select
            End With

            Return True
        Catch ex As Exception
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes 22 lines in a fixed order: seven header values, submission id, decision number, birth
    ''' number, eight type flags, four benefit flags. Nacteni_NpVratPodani reads them back in
    ''' exactly this order, so both routines must change together.
    ''' </summary>
    Private Shared Function Zapis_NpVratPodani_do_TMP(ByRef npVratPodani As TypNpVratPodani) As Boolean
        Try
            Using fw As New StreamWriter(GCestaTemp & "NpVratPodani.tmp", False, System.Text.Encoding.Default) 'nutno přepsat "w"
                With npVratPodani.HlavickaNp
                    fw.WriteLine(.TypSluzby)
                    fw.WriteLine(.SuklSn)
                    fw.WriteLine(.VerzeDr)
                    fw.WriteLine(.Popis)
                    fw.WriteLine(.IcpE)
                    fw.WriteLine(.NazOrd)
                    fw.WriteLine(.Ico)
                End With
                fw.WriteLine(npVratPodani.IdPodani)
                fw.WriteLine(npVratPodani.CisloRozhodnuti)
                fw.WriteLine(npVratPodani.Rc)

                With npVratPodani.TypPodani
                    For j = 1 To 8
                        fw.WriteLine(.Podani(j))
                    Next
                End With
                With npVratPodani.DruhDavky
                    For j = 1 To 4
                        fw.WriteLine(.Davka(j))
                    Next
                End With

                fw.Close()
            End Using
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_NpVratPodani_do_TMP")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Makes sure NpVratPodani.tmp exists with parameters. It returns True when the sample was
    ''' filled and written, or when ZVb6 says to skip that step.
    ''' </summary>
    Private Shared Function Generace_NpVratPodani(ByRef npVratPodani As TypNpVratPodani, ByVal dilNp As Integer) As Boolean
        Try
            ' With ZVb6 set, no sample is written and the file is expected to be present already.
            ' The File_Exists check in Np_VratPodani reports it when it is not.
            If GlobalParams.ZVb6 Then
                Return True
            Else
                If Vzorove_Naplneni_NpVratPodani(npVratPodani, dilNp) Then
                    If Zapis_NpVratPodani_do_TMP(npVratPodani) Then
                        Return True
                    End If
                End If
                Return False
            End If
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_NpVratPodani")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the header before any request is built: service number 1-5, a non-empty certificate
    ''' serial, an eight-digit IcpE, an organisation name and an eight-digit ICO. The first failing
    ''' rule sets its message and returns False. VerzeDr, Popis and the query inputs are not checked
    ''' here.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_NpVratPodani(ByRef npVratPodani As TypNpVratPodani) As Boolean
        Dim str As String = ""
        Dim cinn As Integer = 0
        Try
            With npVratPodani.HlavickaNp
                If Not (MyCInt(.TypSluzby) >= 1 And MyCInt(.TypSluzby) <= 5) Then
                    str = "Špatné číslo dílu nemocenské péče (musí být 1-5)."
                    Return False
                ElseIf Not Je_Text(.SuklSn) Then
                    str = "Schází sériové číslo SÚKL certifikátu."
                    Return False
                ElseIf Not (Vsechno_Cislice(.IcpE) And Len(.IcpE) = 8) Then
                    str = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                    Return False
                ElseIf Not Je_Text(.NazOrd) Then
                    str = "Schází název organizace."
                    Return False
                ElseIf Not (Vsechno_Cislice(.Ico) And Len(.Ico) = 8) Then
                    str = "Schází nebo chybně zadané IČO (8 číslic)."
                    Return False
                End If
                Return True
            End With

        Catch ex As Exception
            str = ex.Message
            Return False
        Finally
            ' Finally runs after each Return. A message is recorded only when one was set, so a
            ' passing check writes nothing.
            If Je_Text(str) Then
                Zapis_Chyby_do_Answer_TMP(str, "Kontrola_Naplneni_NpVratPodani")
            End If
        End Try
    End Function

    ''' <summary>
    ''' Reads the 22-line file written by Zapis_NpVratPodani_do_TMP into npVratPodani, in the same
    ''' order, normalises the flags, then validates the header.
    ''' </summary>
    Private Shared Function Nacteni_NpVratPodani(ByRef npVratPodani As TypNpVratPodani, celaCesta As String) As Boolean
        Try
            Using fr As New StreamReader(celaCesta, System.Text.Encoding.Default)
                With npVratPodani.HlavickaNp
                    ' Each Peek guard stops reading at end of file. Fields for missing trailing
                    ' lines keep whatever they held before, either sample values or Nothing.
                    If fr.Peek() >= 0 Then .TypSluzby = fr.ReadLine()
                    If fr.Peek() >= 0 Then .SuklSn = fr.ReadLine()
                    If fr.Peek() >= 0 Then .VerzeDr = fr.ReadLine()
                    If fr.Peek() >= 0 Then .Popis = fr.ReadLine()
                    If fr.Peek() >= 0 Then .IcpE = fr.ReadLine()
                    If fr.Peek() >= 0 Then .NazOrd = fr.ReadLine()
                    If fr.Peek() >= 0 Then .Ico = fr.ReadLine()
                End With
                If fr.Peek() >= 0 Then npVratPodani.IdPodani = fr.ReadLine()
                If fr.Peek() >= 0 Then npVratPodani.CisloRozhodnuti = fr.ReadLine()
                If fr.Peek() >= 0 Then npVratPodani.Rc = fr.ReadLine()
                With npVratPodani.TypPodani
                    For j = 1 To 8
                        If fr.Peek() >= 0 Then .Podani(j) = fr.ReadLine()
                    Next
                End With
                With npVratPodani.DruhDavky
                    For j = 1 To 4
                        If fr.Peek() >= 0 Then .Davka(j) = fr.ReadLine()
                    Next
                End With
                fr.Close()
            End Using


            ' Blank or missing flags become "0", so even a short file gives the Fill_* functions a
            ' complete set of "0"/"1" texts to compare.
            With npVratPodani.TypPodani
                For j = 1 To 8
                    If Neni_Text(.Podani(j)) Then .Podani(j) = "0"
                Next
            End With
            With npVratPodani.DruhDavky
                For j = 1 To 4
                    If Neni_Text(.Davka(j)) Then .Davka(j) = "0"
                Next
            End With

            ' The result of the header check becomes the result of the load, so an invalid header
            ' stops Np_VratPodani before any call.
            If Kontrola_Naplneni_NpVratPodani(npVratPodani) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Read errors are recorded in Answer.tmp and return False.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_NpVratPodani")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Entry point for one query. dilNp only chooses the sample parameters; the service actually
    ''' called is the one read back from NpVratPodani.tmp. Every failure ends the sub, with the
    ''' reason recorded through Zapis_Chyby_do_Answer_TMP or, for a missing connection, shown with
    ''' ErrFrm.
    ''' </summary>
    Public Shared Sub Np_VratPodani(ByVal dilNp As Integer)
        Try
            Dim npVratPodani As New TypNpVratPodani
            ' Allocates the flag arrays before Generace_NpVratPodani and Nacteni_NpVratPodani
            ' index them.
            npVratPodani.Initialize()

            ' This check runs before Answer.tmp is deleted, so on this exit the existing
            ' Answer.tmp is left as it was.
            If Not IsConnectionAvailable() Then
                ErrFrm("Přihlášení do ČSSZ selhalo,", "není připojení k Internetu!", "Volejte firmu QuadeDex, s.r.o., tel: 100 200 300,  100 200 301,  100 200 302", "Np_VratPodani", "Z&pět", True)
                Exit Sub
            End If

            ' The old answer is removed before the new run, so a reader does not pick up results
            ' from an earlier query. If it cannot be removed, the query stops.
            If Not File_Kill(GCestaTemp & "Answer.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "Np_VratPodani") : Exit Sub
            End If

            ' Sample generation (or the skip under ZVb6) has to finish before the file check and
            ' the read below.
            If Not Generace_NpVratPodani(npVratPodani, dilNp) Then Exit Sub

            If Not File_Exists(GCestaTemp & "NpVratPodani.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'NpVratPodani.tmp' !", "Np_VratPodani") : Exit Sub
            End If

            If Not Nacteni_NpVratPodani(npVratPodani, GCestaTemp & "NpVratPodani.tmp") Then Exit Sub

            ' Dispatches on TypSluzby as read from the file, not on dilNp. Under ZVb6 the two can
            ' differ, and the file's value wins.
            Select Case MyCInt(npVratPodani.HlavickaNp.TypSluzby)
                Case 1
                    Send_Np_VratDetailPodani(npVratPodani)
                Case 2
                    Send_Np_VratDetailPripadu(npVratPodani)
                Case 3
                    Send_Np_VratPodaniDleCislaRozhodnuti(npVratPodani)
                Case 4
                    Send_Np_VratPodaniDleIcpE(npVratPodani)
                Case 5
                    Send_Np_VratPodaniDleRc(npVratPodani)
            End Select

        Catch ex As Exception
            ' Anything not caught deeper down is recorded under this routine's name.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Np_VratPodani")
        End Try
    End Sub

End Class
End Namespace
