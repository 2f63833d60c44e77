Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

' The jobs share the printer, the stand-in ports and Mono's certificate store: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Self-signed certificates with their private keys in Mono's CurrentUser\My store, where the
''' jobs look them up by serial number.
''' </summary>
Public Class Certifikaty

    ''' <summary>Adds a certificate; serial in hex (as the input files name it), else a random one.</summary>
    Public Shared Function Pridej(ByVal cn As String, Optional ByVal serial As String = Nothing) As X509Certificate2
        Dim rsa As New RSACryptoServiceProvider(2048)
        Dim sn As Byte()
        If serial Is Nothing Then
            sn = Guid.NewGuid().ToByteArray()
            sn(0) = sn(0) And CByte(&H7F)
        Else
            sn = Enumerable.Range(0, serial.Length \ 2).Select(Function(i) Convert.ToByte(serial.Substring(i * 2, 2), 16)).ToArray()
        End If
        Dim b As New Mono.Security.X509.X509CertificateBuilder(3) With {
            .SerialNumber = sn, .IssuerName = "CN=" & cn, .SubjectName = "CN=" & cn, .SubjectPublicKey = rsa, .Hash = "SHA256",
            .NotBefore = DateTime.Now.AddDays(-1), .NotAfter = DateTime.Now.AddDays(30)}
        Dim mc As New Mono.Security.X509.X509Certificate(b.Sign(rsa)) With {.RSA = rsa}
        Mono.Security.X509.X509StoreManager.CurrentUser.Personal.Import(mc)
        Dim cert As New X509Certificate2(mc.RawData)
        ' Mono reads back no private key for about one certificate in fifty: such a one is made again.
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadOnly)
        Dim sKlicem = store.Certificates.Find(X509FindType.FindByThumbprint, cert.Thumbprint, False)(0).PrivateKey IsNot Nothing
        store.Close()
        If sKlicem Then Return cert
        Odstran(cert)
        Return Pridej(cn, serial)
    End Function

    Public Shared Sub Odstran(ByVal cert As X509Certificate2)
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadWrite)
        store.Remove(cert)
        store.Close()
    End Sub
End Class
