' Lets the user choose a certificate from the current user's personal store, or looks one up by
' serial number or subject. DoSelectCertificate opens the store, shows the Windows cryptui
' selection dialog over the store's handle and returns the chosen certificate, or Nothing on
' cancel or error, logging failures. GetCertificateBySerialNumber and GetCertificateBySubject scan
' the CurrentUser "My" store for an exact string match and throw CryptographicException when
' nothing matches. LokFindCerts uses the store's Find by serial number and returns Nothing instead
' of throwing.
#Region "Imports"
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Runtime.InteropServices
Imports System.ServiceModel
Imports MelvoVan.eReceptWS
Imports RestSharp
Imports Newtonsoft.Json
Imports NLog
Imports System.Security.Cryptography
Imports MelvoVan.Common
Imports System.Data.SqlClient
Imports System.Deployment.Application
Imports RestSharp.Deserializers
#End Region

Namespace eRecept
Partial Public Class ClassERecepty

#Region "Importy funkcí porovnanání komponent a vybrání certifikátu"

    ' Dialog výběru certifikátu z Windows (cryptui.dll), jen pod Windows.
    <DllImport("cryptui.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function CryptUIDlgSelectCertificateFromStore(ByVal hCertStore As IntPtr, ByVal hwnd As IntPtr, ByVal pwszTitle As String,
        ByVal pwszDisplayString As String, ByVal dwDontUseColumn As Integer, ByVal dwFlags As Integer, ByVal pvReserved As IntPtr) As IntPtr
    End Function

    Private Shared Function DoSelectCertificate() As X509Certificate2
        Dim subject As String = ""
        Dim isser As String = ""
        Dim name As String = ""
        ' With no arguments the store is the current user's "My" store, the same one the lookups
        ' below open by name.
        Dim store As New X509Store
        Try
            store.Open(OpenFlags.ReadOnly)
            ' No owner window is passed and the flags are zero; the call returns a certificate
            ' context handle, or zero when the user cancels the dialog.
            Dim hCert = CryptUIDlgSelectCertificateFromStore(store.StoreHandle, IntPtr.Zero, "Osobní úložiště certifikátů", "Vyberte vhodný certifikát:", 0, 0, IntPtr.Zero)
            If hCert <> IntPtr.Zero Then
                Dim selectedCert = New X509Certificate2(hCert)
                selectedCert.Verify()
                Try
                    subject = UCase(selectedCert.SubjectName.Name.ToString())
                    If InStr(1, subject, "CN=", CompareMethod.Text) > 0 Then
                        ' Keeps everything after the first "CN=", found case-insensitively; for
                        ' "CN=A, O=B" the result is "A, O=B", so later name parts stay attached.
                        subject = Mid(selectedCert.SubjectName.Name.ToString, InStr(1, UCase(selectedCert.SubjectName.Name.ToString), "CN=") + 3)
                    Else
                        subject = selectedCert.SubjectName.Name.ToString
                    End If

                    isser = UCase(selectedCert.IssuerName.Name.ToString())
                    If InStr(1, isser, "CN=", CompareMethod.Text) > 0 Then
                        isser = Mid(selectedCert.IssuerName.Name.ToString, InStr(1, UCase(selectedCert.IssuerName.Name.ToString), "CN=") + 3)
                    Else
                        isser = selectedCert.IssuerName.Name.ToString
                    End If

                    ' Subject holds the same distinguished name text as SubjectName.Name, so it is
                    ' cut at "CN=" the same way.
                    name = UCase(selectedCert.Subject.ToString())
                    If InStr(1, name, "CN=", CompareMethod.Text) > 0 Then
                        name = Mid(selectedCert.Subject.ToString, InStr(1, UCase(selectedCert.Subject.ToString), "CN=") + 3)
                    Else
                        name = selectedCert.Subject.ToString
                    End If
                    Return selectedCert
                Catch ex As Exception
                    Logger.Error(ex)
                    ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "doSelectCertificate")
                    Return Nothing
                End Try
            End If
            ' Reached when the dialog was cancelled and hCert is zero.
            Return Nothing
        Catch ex As Exception
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "doSelectCertificate")
            Return Nothing
        Finally
            ' Runs on every path, including the Return statements inside the Try.
            store.Close()
        End Try
    End Function

    Private Shared Function GetCertificateBySerialNumber(ByVal certificateSerialNumber As String) As X509Certificate2
        Dim certificateCollection As X509Certificate2Collection
        Dim certificate As X509Certificate2
        Dim result As X509Certificate2 = Nothing
        Dim store As X509Store = New X509Store("My", StoreLocation.CurrentUser)

        Try
            ' OpenExistingOnly makes Open fail if the store does not exist, rather than creating
            ' it.
            store.Open(OpenFlags.OpenExistingOnly)
            certificateCollection = store.Certificates

            For Each certificate In certificateCollection
                ' Plain string equality, so case and spacing must match the SerialNumber text
                ' exactly; the first match wins.
                If certificate.SerialNumber = certificateSerialNumber Then
                    result = certificate
                    Exit For
                End If
            Next certificate

            If result Is Nothing Then
                ' Unlike LokFindCerts, a miss is reported by throwing, so callers must catch it.
                Throw New CryptographicException("The certificate could not be found.")
            End If
        Finally
            store.Close()
        End Try
        Return result
    End Function

    Private Shared Function GetCertificateBySubject(ByVal certificateSubject As String) As X509Certificate2
        Dim certificateCollection As X509Certificate2Collection
        Dim certificate As X509Certificate2
        Dim result As X509Certificate2 = Nothing
        Dim store As X509Store = New X509Store("My", StoreLocation.CurrentUser)

        Try
            store.Open(OpenFlags.OpenExistingOnly)
            certificateCollection = store.Certificates

            For Each certificate In certificateCollection
                ' Compares the whole distinguished name, such as "CN=A, O=B", not only the CN
                ' part.
                If certificate.Subject = certificateSubject Then
                    result = certificate
                    Exit For
                End If
            Next certificate

            If result Is Nothing Then
                Throw New CryptographicException("The certificate could not be found.")
            End If
        Finally
            store.Close()
        End Try
        Return result
    End Function

    'Přístupová metoda k certifikátu pomocí SerialNumber
    Private Shared Function LokFindCerts(serialNumber As String) As X509Certificate2
        Try
            Dim objectStores As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            objectStores.Open(OpenFlags.OpenExistingOnly)
            ' validOnly is False, so expired or otherwise invalid certificates are returned as
            ' well.
            Dim certificate As X509Certificate2Collection = objectStores.Certificates.Find(X509FindType.FindBySerialNumber, serialNumber, False)
            objectStores.Close()                 'uzavření úložiště certifikátů
            ' An empty result makes the index throw ArgumentOutOfRangeException, which the first
            ' Catch turns into Nothing.
            Return certificate(0)
        Catch ex As System.ArgumentOutOfRangeException
            Return Nothing
        Catch ex As Exception
            ' Any other failure, such as a missing store, also gives Nothing without logging.
            Return Nothing
        End Try
    End Function

#End Region

End Class
End Namespace
