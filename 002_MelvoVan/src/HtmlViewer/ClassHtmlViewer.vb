' Prints or previews an HTML document described by a six-line parameter file, WebBrowser.tmp, in
' the temp folder. Tisk_Html_Souboru is the only public entry. It saves the current default
' printer and lets Generace_Html write sample parameters unless GlobalParams.ZVb6 is set. It then
' reads and validates that file into a TypRecHtml and opens either a preview form or a
' direct-print form. The record is passed ByRef through the helpers, so each step fills or
' corrects the same structure, and errors are logged and mostly written to Answer.tmp.
Imports NLog
Imports MelvoVan.Common

Namespace HtmlViewer
Public Class ClassHtmlViewer

    ''' <summary>
    ''' Holds one print request as strings; the field order matches the line order of
    ''' WebBrowser.tmp: path, HTML file, INI file, direct-print flag, copies, printer.
    ''' </summary>
    Public Structure TypRecHtml
        Dim CestaHtm As String 'ze vstupního listu
        Dim SouborHtm As String
        Dim SouborIni As String
        Dim PrimyTisk As String
        Dim Kopie As String
        Dim Tiskarna As String
    End Structure

    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()
    ' ***********************************************************************************************
    Private Shared Sub Zobrazeni_Html_Souboru(ByRef outRecHtml As TypRecHtml)
        ' ***********************************************************************************************

        Try
            ' Only the exact string "1" selects direct printing; anything else, including an empty
            ' string, opens the preview form.
            If outRecHtml.PrimyTisk <> "1" Then
                Dim f As New FormHtmlViewer(outRecHtml.CestaHtm, outRecHtml.SouborHtm)
                ' ShowDialog blocks until the form closes, and a modal form is not disposed on
                ' close, hence the explicit Dispose.
                f.ShowDialog()
                f.Dispose()
                f = Nothing
            Else
                ' Copies arrive as text, and Kontrola_Naplneni_Html has already replaced a count
                ' of 0 or above 10 with "1" when the record was loaded.
                Dim fp As New FormHtmlPrint(outRecHtml.CestaHtm, outRecHtml.SouborHtm, ClassFce.MyCInt(outRecHtml.Kopie))
                fp.ShowDialog()
                fp.Dispose()
                fp = Nothing
            End If

        Catch ex As Exception
            Logger.Error(ex)
            ' Answer.tmp is deleted by Tisk_Html_Souboru before each run, so messages from an
            ' earlier request are not mixed in.
            Call ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zobrazeni_Html_Souboru")
        End Try


    End Sub
    ' ***********************************************************************************************
    Private Shared Sub Vynulovani_Html(ByRef outRecHtml As TypRecHtml)
        ' ***********************************************************************************************
        Try
            'vyuziti pro vynulovani promenych, ktere nejsou zadany na vstupu
            outRecHtml.CestaHtm = ""
            ' Every field is reset to an empty string, so fields missing from a short parameter
            ' file read as empty instead of keeping values from an earlier fill.
            outRecHtml.SouborHtm = "" 'ze vstupu
            outRecHtml.SouborIni = "" 'ze vstupu
            outRecHtml.PrimyTisk = "" 'ze vstupu
            outRecHtml.Kopie = "" 'ze vstupu
            outRecHtml.Tiskarna = "" 'ze vstupu

        Catch ex As Exception
            Logger.Error(ex)
            ' Unlike the other helpers, errors here go to a message box, and only when
            ' GlobalParams.HlaAll is set.
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Vynulovani_Html")
        End Try

    End Sub

    ' ***********************************************************************************************
    Private Shared Function Vzorove_Naplneni_Html(ByRef outRecHtml As TypRecHtml) _
                                                  As Boolean
        ' ***********************************************************************************************

        Try
            'pouze jako priklad
            Vynulovani_Html(outRecHtml)

            ' Sample values are written to WebBrowser.tmp and then read back, so they pass through
            ' the same validation as real input.
            outRecHtml.CestaHtm = ClassDekl.GCestaTemp 'ze vstupu
            outRecHtml.SouborHtm = "PrehledVelky1.htm" 'ze vstupu
            outRecHtml.SouborHtm = "PrehledVelky2.htm" 'ze vstupu
            outRecHtml.SouborIni = ClassDekl.GIniSoubor 'ze vstupu
            ' "0" makes the sample open the preview form rather than print directly.
            outRecHtml.PrimyTisk = "0" 'ze vstupu
            outRecHtml.Kopie = "1" 'ze vstupu
            outRecHtml.Tiskarna = "HP LaserJet MFP M227-M231 PCL 6" 'ze vstupu

            Return True

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Vzorove_Naplneni_Html")
            Return False
        End Try

    End Function

    'zapiseme naplneni promenne outHtmlDoklad do „docasneho" souboru ciste pro kontrolu
    ' ***********************************************************************************************
    Private Shared Function Zapis_Html_do_TMP(ByRef outRecHtml As TypRecHtml) _
                                              As Boolean
        ' ***********************************************************************************************


        Try
            ' The parameter file is overwritten, not appended to, and Encoding.Default is the same
            ' encoding Nacteni_Souboru_Tmp reads with, so accented text survives the round trip.
            Using objWriter As New System.IO.StreamWriter(ClassDekl.GCestaTemp & "WebBrowser.tmp", False, System.Text.Encoding.Default)

                ' Keep this line order, because Nacteni_Souboru_Tmp assigns lines to fields purely
                ' by position.
                objWriter.WriteLine(outRecHtml.CestaHtm)
                objWriter.WriteLine(outRecHtml.SouborHtm)
                objWriter.WriteLine(outRecHtml.SouborIni)
                objWriter.WriteLine(outRecHtml.PrimyTisk)
                objWriter.WriteLine(outRecHtml.Kopie)
                objWriter.WriteLine(outRecHtml.Tiskarna)

                objWriter.Close()
            End Using

            Return True

        Catch ex As Exception
            Logger.Error(ex)
            Call ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_Html_do_TMP")
            Return False
        End Try

    End Function
    ' ***********************************************************************************************
    Private Shared Function Kontrola_Naplneni_Html(ByRef outRecHtml As TypRecHtml) _
                                                   As Boolean
        ' ***********************************************************************************************
        Dim err As String = ""

        ' err doubles as the failure message: each check sets it and returns, and the Finally
        ' block writes any non-empty err to Answer.tmp, so each rejection, including an exception,
        ' is reported once.
        Try
            If Not ClassFce.Je_Text(outRecHtml.CestaHtm) Then
                err = "Schází cesta k HTML souboru." : Return False
            End If

            If Not ClassFce.Je_Text(outRecHtml.SouborHtm) Then
                err = "Schází název HTML souboru." : Return False
            End If

            If Not ClassFce.Je_Text(outRecHtml.SouborIni) Then
                err = "Schází název INI souboru." : Return False
            End If

            ' Normalizes the flag so that later comparisons only ever see "1" or "0".
            If outRecHtml.PrimyTisk <> "1" Then outRecHtml.PrimyTisk = "0"

            ' An out-of-range count is reset, not rejected: a count that MyCInt turns into 0 or
            ' into more than 10 becomes "1", so 15 becomes 1 while 3 stays.
            If ClassFce.MyCInt(outRecHtml.Kopie) = 0 Or ClassFce.MyCInt(outRecHtml.Kopie) > 10 Then outRecHtml.Kopie = "1"

            ' The printer name is required even for preview, although it is only used further when
            ' PrimyTisk is "1".
            If Not ClassFce.Je_Text(outRecHtml.Tiskarna) Then
                err = "Schází název tiskárny." : Return False
            End If


            ' For direct printing the printer must exist, be set as default and be online, checked
            ' in this order; FormHtmlPrint's constructor takes no printer name.
            If outRecHtml.PrimyTisk = "1" Then
                If Not ClassFce.PrinterExists(outRecHtml.Tiskarna) Then
                    err = "Tiskárna, kterou chcete použít, neexistuje !" : Return False
                End If
                ' This changes the system default printer; Tisk_Html_Souboru later restores the
                ' value it saved in _defTiskarna.
                If Not ClassFce.MySetDefaultPrinter(outRecHtml.Tiskarna) Then
                    err = "Tiskárna, kterou chcete použít, se napodařilo nastavit jako výchozí !" : Return False
                End If
                If Not ClassFce.PrinterIsOnline(outRecHtml.Tiskarna) Then
                    err = "Tiskárna, kterou chcete použít, je zřejmě offline !" : Return False
                End If
            End If


            Return True

        Catch ex As Exception
            err = ex.Message
            Logger.Error(ex)
            Return False
        Finally
            If ClassFce.Je_Text(err) Then Call ClassFce.Zapis_Chyby_do_Answer_TMP(err, "Kontrola_Naplneni_Html")
        End Try

    End Function
    ' ***********************************************************************************************
    Private Shared Function Nacteni_Souboru_Tmp(ByRef outRecHtml As TypRecHtml, ByVal inCelaCesta As String) _
                                                As Boolean
        ' ***********************************************************************************************

        Try
            'vynulovani promenych, ktere nejsou zadany na vstupu
            Call Vynulovani_Html(outRecHtml)

            ' Reads the file written by Zapis_Html_do_TMP, or the one left in place when
            ' GlobalParams.ZVb6 skips writing it.
            Using objStreamReader As New System.IO.StreamReader(inCelaCesta, System.Text.Encoding.Default)

                ' Each Peek guard stops reading at end of file, so a short file leaves the
                ' remaining fields empty; a three-line file, for example, leaves Tiskarna empty
                ' and validation fails with the missing-printer message.
                If objStreamReader.Peek() >= 0 Then outRecHtml.CestaHtm = objStreamReader.ReadLine
                If objStreamReader.Peek() >= 0 Then outRecHtml.SouborHtm = objStreamReader.ReadLine
                If objStreamReader.Peek() >= 0 Then outRecHtml.SouborIni = objStreamReader.ReadLine
                If objStreamReader.Peek() >= 0 Then outRecHtml.PrimyTisk = objStreamReader.ReadLine
                If objStreamReader.Peek() >= 0 Then outRecHtml.Kopie = objStreamReader.ReadLine
                If objStreamReader.Peek() >= 0 Then outRecHtml.Tiskarna = objStreamReader.ReadLine

                objStreamReader.Close()
            End Using

            ' Validation may also correct PrimyTisk and Kopie in the record and, for direct print,
            ' change the default printer.
            If Kontrola_Naplneni_Html(outRecHtml) Then
                Return True
            Else
                Return False 'Zpetna vazba se dela v dane funkci
            End If

        Catch ex As Exception
            Logger.Error(ex)
            Call ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_Souboru_Tmp")
            Return False
        End Try

    End Function
    ' ***********************************************************************************************
    Private Shared Function Generace_Html(ByRef outRecHtml As TypRecHtml) As Boolean
        ' ***********************************************************************************************

        Try
            'kontrola, zdali jsou data pripravena z VB
            If GlobalParams.ZVb6 Then Return True

            'Pokud nejsou zadna data, naplni se in_... promene nejakymi vzorovymi hodnotami
            'tato cast kodu ma pouze informativni charakter,
            'protoze se predpoklada in_ promene budou naplneny z jine casti kodu pred zavolanim vlastnich funkci
            'kdy se na vstupu objevi nejaka hodnota
            If Vzorove_Naplneni_Html(outRecHtml) Then
                'Pole se prevedou do TMP souboru
                If Zapis_Html_do_TMP(outRecHtml) Then
                    ' Success here means sample data was written; the earlier ZVb6 return instead
                    ' leaves any existing WebBrowser.tmp untouched.
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            Logger.Error(ex)
            Call ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_Html")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Default printer captured at the start of each Tisk_Html_Souboru call, so it can be restored
    ''' after validation may have replaced it.
    ''' </summary>
    Private Shared _defTiskarna As String

    ' ***********************************************************************************************
    Public Shared Sub Tisk_Html_Souboru()
        ' ***********************************************************************************************

        Try
            Dim recHtml As New TypRecHtml()

            _defTiskarna = ClassFce.MyGetDefaultPrinter()
            ' Nothing runs without a known default printer, because that value is needed for the
            ' restore calls further down; the failure is written to Answer.tmp.
            If ClassFce.Je_Text(_defTiskarna) Then
                'pokud existuje Answer.tmp, informace o predesle transakci by mohla způsobit problem, tak se vymaze
                ClassFce.File_Kill(ClassDekl.GCestaTemp & "Answer.tmp")

                'Pokud nejsou zadna data, naplni se in_... promene nejakymi vzorovymi hodnotami ciste pro naplneni
                'Naplneni outHtmlDoklad polozkama z in_ polozek
                If Generace_Html(recHtml) Then

                    ' The file can be absent when ZVb6 skipped writing it, and that case is
                    ' written to Answer.tmp instead of being shown.
                    If ClassFce.File_Exists(ClassDekl.GCestaTemp & "WebBrowser.tmp") Then
                        'Pole se naplni hodnotami ze souboru TMP
                        If Nacteni_Souboru_Tmp(recHtml, ClassDekl.GCestaTemp & "WebBrowser.tmp") Then

                            ' Path and file name are joined with no separator, so CestaHtm must
                            ' already end with one.
                            If ClassFce.File_Exists(recHtml.CestaHtm & recHtml.SouborHtm) Then
                                Call Zobrazeni_Html_Souboru(recHtml)
                            Else
                                ' A missing HTML document is reported in a message box, not in
                                ' Answer.tmp.
                                MessageBox.Show("Nebyl nalezen soubor s dokladem: " & vbCrLf & vbCrLf _
                                                   & recHtml.CestaHtm & recHtml.SouborHtm & vbCrLf & vbCrLf _
                                                   & "Tisk dokladu bude ukončen !" & vbCrLf & vbCrLf _
                                                   & "Volejte firmu Vzorová Firma, s.r.o., tel: 555 010 101,  555 010 102,  555 010 103", _
                                                   "  Tisk HTML dokladu ...", _
                                                   MessageBoxButtons.OK, _
                                                   MessageBoxIcon.Error, _
                                                   MessageBoxDefaultButton.Button1)

                            End If

                            ' Restores the saved default whether or not the document was found,
                            ' undoing the change Kontrola_Naplneni_Html makes for direct print.
                            ClassFce.MySetDefaultPrinter(_defTiskarna)
                        Else
                            ' Kontrola_Naplneni_Html may have changed the default before failing.
                            ClassFce.MySetDefaultPrinter(_defTiskarna)
                        End If
                    Else
                        Call ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'WebBrowser.tmp' !", "Tisk_Html_Souboru")

                    End If

                End If
            Else
                Call ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se zjistit výchozí tiskárnu.WebBrowser.tmp' !", "Tisk_Html_Souboru")

            End If


        Catch ex As Exception
            Logger.Error(ex)
            Call ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Tisk_Html_Souboru")
        End Try
    End Sub

End Class
End Namespace
