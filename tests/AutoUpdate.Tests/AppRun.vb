Imports System.Diagnostics

''' <summary>
''' Runs AutoUpdate.exe from a fresh copy of the build output, as the caller program does.
''' </summary>
Public Class AppRun
    Public ReadOnly Dir As String

    Public Sub New()
        ' CodeBase, not Location: the runner shadow-copies assemblies without their .config files.
        Dim src = Path.GetDirectoryName(New Uri(GetType(AutoUpdate.Program).Assembly.CodeBase).LocalPath)
        Dir = Path.Combine(Path.GetTempPath(), "au_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        For Each f In Directory.GetFiles(src)
            File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)))
        Next
    End Sub

    ''' <summary>Starts the exe under Mono in its folder, with extra environment variables.</summary>
    Public Function Start(ByVal env As Dictionary(Of String, String), ParamArray args As String()) As Process
        Dim psi As New ProcessStartInfo("mono", "AutoUpdate.exe " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .WorkingDirectory = Dir, .UseShellExecute = False}
        psi.EnvironmentVariables("LANG") = "cs_CZ.UTF-8"
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        If env IsNot Nothing Then
            For Each kv In env
                psi.EnvironmentVariables(kv.Key) = kv.Value
            Next
        End If
        Return Process.Start(psi)
    End Function

    Public Function Start(ParamArray args As String()) As Process
        Return Start(Nothing, args)
    End Function

    ''' <summary>Runs the exe to its end; returns the exit code.</summary>
    Public Function Run(ByVal env As Dictionary(Of String, String), ParamArray args As String()) As Integer
        Using p = Start(env, args)
            If Not p.WaitForExit(60000) Then p.Kill() : Throw New TimeoutException(String.Join(" ", args))
            Return p.ExitCode
        End Using
    End Function

    Public Function Run(ParamArray args As String()) As Integer
        Return Run(Nothing, args)
    End Function

    ''' <summary>Waits up to 30 s for a window (or a control in it) whose name holds the text (ASCII: xdotool matches no other).</summary>
    Public Shared Function Okno(ByVal text As String) As Boolean
        Using x = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name """ & text & """") With {.UseShellExecute = False})
            If x.WaitForExit(30000) Then Return x.ExitCode = 0
            x.Kill()
            Return False
        End Using
    End Function

    ''' <summary>A path under the run folder, written with the code's backslashes.</summary>
    Public Function Soubor(ByVal relCesta As String) As String
        Return Path.Combine(Dir, relCesta.Replace("\", "/"))
    End Function
End Class
