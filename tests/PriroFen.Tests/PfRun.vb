Imports System.Diagnostics

''' <summary>
''' Runs PriroFen.exe from a fresh copy of the build output, as the caller program does.
''' </summary>
Public Class PfRun
    Public ReadOnly Dir As String

    Public Sub New()
        Dim src = Path.GetDirectoryName(GetType(PriroFen.WriteSignature).Assembly.Location)
        Dir = Path.Combine(Path.GetTempPath(), "pf_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dir, "Temp"))
        For Each f In Directory.GetFiles(src)
            File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)))
        Next
    End Sub

    Public Function Start(ParamArray args As String()) As Process
        Dim psi As New ProcessStartInfo("mono", "PriroFen.exe " & String.Join(" ", args)) With {
            .WorkingDirectory = Dir, .UseShellExecute = False}
        psi.EnvironmentVariables("LANG") = "cs_CZ.UTF-8"
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    ''' <summary>Runs the exe to its end; returns the exit code.</summary>
    Public Function Run(ParamArray args As String()) As Integer
        Using p = Start(args)
            If Not p.WaitForExit(90000) Then p.Kill() : Throw New TimeoutException(String.Join(" ", args))
            Return p.ExitCode
        End Using
    End Function

    ''' <summary>A path under the run folder, written with the code's backslashes.</summary>
    Public Function Soubor(ByVal relCesta As String) As String
        Return Path.Combine(Dir, relCesta.Replace("\", "/"))
    End Function
End Class
