Friend Class MainProgram
    Private Shared Function Uz_Spusteno(ByVal InProcess As String) As Boolean
        'pokud je pocet procesu  InProcess v systemu vetsi jak 1 vraci True - dany proces je uz jednou spusten
        '*****************************************************************
        Dim lPocetPrg As Byte = 0
        Dim i As Integer
        Dim uProcess As Process
        Dim Procesy() As Process = Process.GetProcesses()
        Dim lUzSpusteno As Boolean = False

        For i = 0 To Procesy.Length - 1
            uProcess = Procesy(i)
            ' ProcessName has no ".exe" extension. The title must equal the executable name for a
            ' match.
            ' A process that ends meanwhile has no name to read and is skipped.
            Try
                If UCase(uProcess.ProcessName) = UCase(InProcess) Then
                    lPocetPrg += 1
                End If
            Catch ex As Exception
            End Try
        Next i

        ' The running instance counts itself, so a second launch sees at least 2 matching
        ' processes.
        If lPocetPrg > 1 Then
            lUzSpusteno = True
        End If

        Uz_Spusteno = lUzSpusteno

    End Function

    Public Shared Sub Main(ByVal CmdArgs As String())
        If Uz_Spusteno(My.Application.Info.Title) = True Then
            MessageBox.Show(" Program " & UCase(My.Application.Info.Title) & " je již na tomto počítači spuštěn ! ", " ... duplictní spuštění programu " & UCase(My.Application.Info.Title), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            AppActivate(My.Application.Info.Title)
            SendKeys.SendWait("% R")
            End
        End If

        ' These flags are shared globals, so they are reset before the arguments are parsed.
        gHlaAll = False
        gAnoCert = False
        gSelCrtPar = False
        gWrtSgnPar = False
        geReceptPar = False
        Dim param As String
        For Each param In CmdArgs
            ' Switches match case-insensitively. Unknown arguments are ignored.
            param = UCase(param)
            If param = "HLAALL" Then gHlaAll = True
            If param = "ANOCERT" Then gAnoCert = True
            If param = "SELCRT" Then gSelCrtPar = True
            If param = "WRTSGN" Then gWrtSgnPar = True
            If param = "ERCP" Then geReceptPar = True
        Next

        'pokud je přítomen více než 1 z parametrů, pak "Selkey <> 1" tzn že je špatně zadán parametr pro cčinnost programu
        Dim SelKey As Integer = Convert.ToInt32(gSelCrtPar) + Convert.ToInt32(gWrtSgnPar) + Convert.ToInt32(geReceptPar)
        ' Convert.ToInt32(True) is 1, so SelKey counts the task switches. For example, SELCRT plus
        ' ERCP gives 2 and is rejected. HLAALL and ANOCERT do not count.
        If SelKey <> 1 Then
            MessageBox.Show("   Máte špatně nastavené parametry spouštění !!!" & vbCrLf & vbCrLf & _
                            "   Pro správné nastavení paramterů kontaktujete firmu Dodavatel s.r.o." & vbCrLf & _
                            "   tel: 555 010 100, 555 010 200", "  Chyba spouštění ...", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' Every path ends in a backslash, so folder and file names are appended directly.
            Mod2_Dekl.gCestaProgr = My.Application.Info.DirectoryPath & "\"
            Mod2_Dekl.gCestaTemp = gCestaProgr & "Temp\"
            Mod2_Dekl.gCestaERecepty = gCestaProgr & "eRecepty\"
            Mod2_Dekl.gCns = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

            ' Only one flag can be true here, so the order of the branches has no effect.
            If gSelCrtPar = True Then
                Call SelectCertificate.Select_Certificate()
            ElseIf gWrtSgnPar = True Then
                Call WriteSignature.Write_Signature()
            ElseIf geReceptPar = True Then
                Call eRecept.Send_eRecept()
            End If
        End If
    End Sub
End Class
