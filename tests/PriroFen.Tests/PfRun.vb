Imports System.Diagnostics
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Runs PriroFen.exe from a fresh copy of the build output, as the caller program does, and makes
''' the self-signed certificates the jobs look up in Mono's CurrentUser\My store.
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

    ''' <summary>A self-signed certificate with its private key, added to CurrentUser\My.</summary>
    Public Shared Function Certifikat(ByVal cn As String) As X509Certificate2
        Dim rsa As New RSACryptoServiceProvider(2048)
        Dim sn = Guid.NewGuid().ToByteArray()
        sn(0) = sn(0) And CByte(&H7F)
        Dim b As New Mono.Security.X509.X509CertificateBuilder(3) With {
            .SerialNumber = sn, .IssuerName = "CN=" & cn, .SubjectName = "CN=" & cn, .SubjectPublicKey = rsa, .Hash = "SHA256",
            .NotBefore = DateTime.Now.AddDays(-1), .NotAfter = DateTime.Now.AddDays(30)}
        Dim mc As New Mono.Security.X509.X509Certificate(b.Sign(rsa)) With {.RSA = rsa}
        Mono.Security.X509.X509StoreManager.CurrentUser.Personal.Import(mc)
        Return New X509Certificate2(mc.RawData)
    End Function

    Public Shared Sub Odstran(ByVal cert As X509Certificate2)
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadWrite)
        store.Remove(cert)
        store.Close()
    End Sub
End Class
