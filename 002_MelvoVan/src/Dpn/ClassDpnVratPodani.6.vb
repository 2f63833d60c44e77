' Builds a request record for one of four submission lookups, passes it through a temporary text
' file and dispatches it. Dpn_VratPodani deletes Answer.tmp, then lets Generace_DpnVratPodani fill
' a sample record and write it to DpnVratPodani.tmp. When GlobalParams.ZVb6 is set that step is
' skipped, so the file must already exist. The file is then read back, validated and routed by
' TypSluzby. The writer and reader share a fixed layout of 32 lines, one value per line, so both
' must change together.
Imports System.IO
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce

Namespace Dpn
Partial Public Class ClassDpnVratPodani

    ''' <summary>
    ''' Paging request, kept as text; written and read as four lines straight after the TypPodani
    ''' block.
    ''' </summary>
    Public Structure TypStrankovani
        Public Start As String
        Public Pocet As String
        Public Trideni As TypTrideni
    End Structure

    Public Structure TypTrideni
        Public Atribut As String
        Public Vzestupne As String
    End Structure

    ''' <summary>
    ''' Every member is a string so each maps to one line of DpnVratPodani.tmp; the arrays have no
    ''' size until Initialize runs.
    ''' </summary>
    Public Structure TypDpnVratPodani
        Public TypSluzby As String
        Public SuklSn As String
        Public VerzeSluzby As String
        Public DuvodUcel As String
        Public Popis As String
        Public IcpE As String
        Public CisloRozhodnuti As String
        Public Rc As String
        Public IdPodani As String
        Public NazOrd As String
        Public Ico As String
        Public BezPripadu As String
        Public TypPodani() As String
        Public Strankovani As TypStrankovani
        Public SpravcePojisteni() As String

        ''' <summary>
        ''' Sizes the arrays to 8 and 6 elements, matching the fixed loops in the writer and reader;
        ''' it must run before either, or the indexing throws.
        ''' </summary>
        Public Sub Initialize()
            ReDim TypPodani(7)
            ReDim SpravcePojisteni(5)
        End Sub

    End Structure

    ''' <summary>
    ''' Overwrites DpnVratPodani.tmp with every field in layout order; a Nothing string becomes an
    ''' empty line. Write errors are logged and give False.
    ''' </summary>
    Private Shared Function Zapis_DpnVratPodani_do_TMP(ByRef outDpnVratPodani As TypDpnVratPodani) As Boolean

        Try

            Using swVystup As New StreamWriter(GCestaTemp & "DpnVratPodani.tmp", False, System.Text.Encoding.Default)

                swVystup.WriteLine(outDpnVratPodani.TypSluzby)
                swVystup.WriteLine(outDpnVratPodani.SuklSn)
                swVystup.WriteLine(outDpnVratPodani.VerzeSluzby)
                swVystup.WriteLine(outDpnVratPodani.DuvodUcel)
                swVystup.WriteLine(outDpnVratPodani.Popis)

                swVystup.WriteLine(outDpnVratPodani.IcpE)
                swVystup.WriteLine(outDpnVratPodani.CisloRozhodnuti)
                swVystup.WriteLine(outDpnVratPodani.Rc)
                swVystup.WriteLine(outDpnVratPodani.IdPodani)
                swVystup.WriteLine(outDpnVratPodani.NazOrd)
                swVystup.WriteLine(outDpnVratPodani.Ico)
                swVystup.WriteLine(outDpnVratPodani.BezPripadu)

                For i As Integer = 0 To 7
                    swVystup.WriteLine(outDpnVratPodani.TypPodani(i))
                Next

                With outDpnVratPodani.Strankovani
                    swVystup.WriteLine(.Start)
                    swVystup.WriteLine(.Pocet)
                    With .Trideni
                        swVystup.WriteLine(.Atribut)
                        swVystup.WriteLine(.Vzestupne)
                    End With
                End With

                For i As Integer = 0 To 5
                    swVystup.WriteLine(outDpnVratPodani.SpravcePojisteni(i))
                Next

                swVystup.Close()
            End Using


            Return True

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnVratPodani_do_TMP")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads in the writer's order. Each read is guarded by Peek, so a short file leaves the
    ''' remaining fields with their current values instead of failing. For example, a 20-line file
    ''' fills the twelve scalars and all eight TypPodani entries but leaves paging and
    ''' SpravcePojisteni untouched.
    ''' </summary>
    Private Shared Function Nacteni_DpnVratPodani(ByRef outDpnVratPodani As TypDpnVratPodani) As Boolean

        Try

            Using reVstup As New StreamReader(GCestaTemp & "DpnVratPodani.tmp", System.Text.Encoding.Default)

                If reVstup.Peek >= 0 Then outDpnVratPodani.TypSluzby = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.SuklSn = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.VerzeSluzby = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.DuvodUcel = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.Popis = reVstup.ReadLine

                If reVstup.Peek >= 0 Then outDpnVratPodani.IcpE = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.CisloRozhodnuti = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.Rc = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.IdPodani = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.NazOrd = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.Ico = reVstup.ReadLine
                If reVstup.Peek >= 0 Then outDpnVratPodani.BezPripadu = reVstup.ReadLine

                For i As Integer = 0 To 7
                    If reVstup.Peek >= 0 Then outDpnVratPodani.TypPodani(i) = reVstup.ReadLine
                Next

                With outDpnVratPodani.Strankovani
                    If reVstup.Peek >= 0 Then .Start = reVstup.ReadLine
                    If reVstup.Peek >= 0 Then .Pocet = reVstup.ReadLine
                    With .Trideni
                        If reVstup.Peek >= 0 Then .Atribut = reVstup.ReadLine
                        If reVstup.Peek >= 0 Then .Vzestupne = reVstup.ReadLine
                    End With
                End With

                For i As Integer = 0 To 5
                    If reVstup.Peek >= 0 Then outDpnVratPodani.SpravcePojisteni(i) = reVstup.ReadLine
                Next

                reVstup.Close()
            End Using

            ' Success needs Kontrola_Naplneni_DpnVratPodani to accept the loaded record, not just
            ' a clean read.
            If Kontrola_Naplneni_DpnVratPodani(outDpnVratPodani) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' A read failure is recorded in the answer file and returns False.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnVratPodani")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' inTypSluzby only reaches Vzorove_Naplneni_DpnVratPodani; the service actually run is the
    ''' TypSluzby read back from the file.
    ''' </summary>
    Private Shared Function Generace_DpnVratPodani(ByVal inTypSluzby As Integer, ByRef outDpnVratPodani As TypDpnVratPodani) As Boolean

        Try

            ' Nothing is generated or written here; the caller then depends on a DpnVratPodani.tmp
            ' already present in the temp folder.
            If GlobalParams.ZVb6 Then
                Return True
            End If

            If Vzorove_Naplneni_DpnVratPodani(inTypSluzby, outDpnVratPodani) Then
                If Zapis_DpnVratPodani_do_TMP(outDpnVratPodani) Then
                    Return True
                End If
            End If

            Return False

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnVratPodani")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Each stage runs only if the previous one succeeded, so any failure stops before a service
    ''' handler is called.
    ''' </summary>
    Public Shared Sub Dpn_VratPodani(ByVal inTypSluzby As Integer)

        Try

            Dim structDpnVratPodani As New TypDpnVratPodani
            structDpnVratPodani.Initialize()

            ' Answer.tmp is removed first so this run's output is not mixed with an earlier one;
            ' if deletion fails nothing else runs.
            If File_Kill(GCestaTemp & "Answer.tmp") Then

                If Generace_DpnVratPodani(inTypSluzby, structDpnVratPodani) Then

                    ' Checked because in ZVb6 mode generation succeeds without producing the file.
                    If File_Exists(GCestaTemp & "DpnVratPodani.tmp") Then

                        If Nacteni_DpnVratPodani(structDpnVratPodani) Then

                            ' A value outside 1 to 4 matches no case and the call ends without
                            ' output.
                            Select Case MyCInt(structDpnVratPodani.TypSluzby)

                                Case 1
                                    DpnVratPodaniDleIcpe_CSSZ(structDpnVratPodani)
                                Case 2
                                    DpnVratPodaniPripadu_CSSZ(structDpnVratPodani)
                                Case 3
                                    DpnVratPodaniDleRc_CSSZ(structDpnVratPodani)
                                Case 4
                                    DpnVratDetailPodani_CSSZ(structDpnVratPodani)

                            End Select

                        End If

                    Else
                        Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVratPodani.tmp' !", "Dpn_VratPodani")
                    End If

                End If

            End If


        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Dpn_VratPodani")
        End Try

    End Sub

End Class
End Namespace
