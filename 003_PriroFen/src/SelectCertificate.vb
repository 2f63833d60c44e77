''' <summary>
''' Lets the user pick a certificate from the current user's personal store through the Windows
''' selection dialog and records it for the later signing step. Select_Certificate first calls
''' Mozno_Pokracovat to make sure the temp folder in gCestaTemp exists and any old EP_SerNum.sn is
''' gone. It then calls doSelectCertificate, and when that returns a certificate it writes two lines
''' to EP_SerNum.sn: the serial number and a subject name shortened by Dej_SubjectName. The
''' serial-number line is the one Write_Signature reads back to find the certificate again.
''' doXmlSign appends an enveloped XML signature to a document and saves it as EP_Test.xml.
''' </summary>
Public Class SelectCertificate


    ''' <summary>
    ''' Cuts a distinguished-name string down to the value after CN=, drops everything from the
    ''' first OU= or O= after that, and keeps at most 50 characters. Example: "OU=Unit, CN=Test
    ''' User, O=Org, C=CZ" becomes "Test User, O=Org, C=CZ" after the CN= step and then "Test User"
    ''' after the ", O=" cut. Any exception returns the first 50 characters of the raw input
    ''' instead.
    ''' </summary>
    Private Shared Function Dej_SubjectName(ByVal InSubjectName) As String

        Dim NewSubjectName As String = ""

        Try

            NewSubjectName = InSubjectName

            ' Both searches ignore case, so "cn=" matches too; without any CN= the whole input
            ' goes on to the OU/O cuts.
            If InStr(1, NewSubjectName, "CN=", vbTextCompare) > 0 Then
                NewSubjectName = Mid(InSubjectName, InStr(1, UCase(InSubjectName), "CN=") + 3)
            End If


            ' The comma-prefixed form is tried first so the cut also removes the separating comma
            ' and space; the bare form catches a tag with no ", " before it.
            If InStr(1, NewSubjectName, ", OU=", vbTextCompare) > 0 Then
                NewSubjectName = Mid(NewSubjectName, 1, InStr(1, NewSubjectName, ", OU=", vbTextCompare) - 1)
            ElseIf InStr(1, NewSubjectName, "OU=", vbTextCompare) > 0 Then
                NewSubjectName = Mid(NewSubjectName, 1, InStr(1, NewSubjectName, "OU=", vbTextCompare) - 1)
            End If

            If InStr(1, NewSubjectName, ", O=", vbTextCompare) > 0 Then
                NewSubjectName = Mid(NewSubjectName, 1, InStr(1, NewSubjectName, ", O=", vbTextCompare) - 1)
            ElseIf InStr(1, NewSubjectName, "O=", vbTextCompare) > 0 Then
                NewSubjectName = Mid(NewSubjectName, 1, InStr(1, NewSubjectName, "O=", vbTextCompare) - 1)
            End If

            ' Mid keeps at most 50 characters; a shorter string is returned whole.
            NewSubjectName = Mid(NewSubjectName, 1, 50)

            Return NewSubjectName

        Catch ex As Exception
            Return Mid(InSubjectName, 1, 50)
        End Try


    End Function


    ''' <summary>
    ''' When Mozno_Pokracovat returns False an error box is shown and nothing is written. If the
    ''' dialog is cancelled, the old file has already been removed, so EP_SerNum.sn stays absent and
    ''' Write_Signature later exits at its file check.
    ''' </summary>
    Public Shared Sub Select_Certificate()

        If Mozno_Pokracovat("" & gCestaTemp & "EP_SerNum.sn") = True Then


            Dim vCertifikat As System.Security.Cryptography.X509Certificates.X509Certificate2

            vCertifikat = doSelectCertificate()

            If Not IsNothing(vCertifikat) Then

                'zapíše S/N i popis certifikátu
                Try

                    ' False overwrites the file, and Encoding.Default writes in the system's
                    ' default ANSI code page. Write_Signature reads back only the first line, via
                    ' LineInput.
                    Using writer As New System.IO.StreamWriter("" & gCestaTemp & "EP_SerNum.sn", False, System.Text.Encoding.Default)
                        writer.WriteLine(vCertifikat.SerialNumber.ToString)
                        writer.WriteLine(Dej_SubjectName(vCertifikat.SubjectName.Name.ToString))
                        writer.Close()

                    End Using

                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try


            End If

            '***********************************
            'tady končí načtení certifikátu
            '***********************************

        Else
            MsgBox("Nepodařilo se správně načíst certifikát," & vbNewLine & vbNewLine & "volejte firmu Example Systems !" & vbNewLine & vbNewLine & "tel: 555 010 100, 555 010 101", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Chyba načtení certifikátu ...")
        End If

    End Sub

    ''' <summary>
    ''' Serializes any object with XmlSerializer into a string; because a StringWriter reports
    ''' UTF-16, the declaration it emits names utf-16.
    ''' </summary>
    Private Shared Function SerializeToXml(Of T)(ByVal request As T) As String
        Dim serializer = New System.Xml.Serialization.XmlSerializer(GetType(T))
        Dim stringBuilder = New System.Text.StringBuilder()
        Dim writer = New System.IO.StringWriter(stringBuilder)
        serializer.Serialize(writer, request)
        Return stringBuilder.ToString()
    End Function


    ''' <summary>
    ''' Windows CryptUI dialog that lists the certificates of an open store and returns the chosen
    ''' certificate context, or a zero pointer when the user cancels. A zero hwnd gives the dialog
    ''' no owner window, and 0 for the column and flag arguments keeps the default columns and
    ''' behaviour.
    ''' </summary>
    Private Declare Auto Function CryptUIDlgSelectCertificateFromStore Lib "cryptui.dll" ( _
    ByVal hCertStore As IntPtr, _
    ByVal hwnd As IntPtr, _
    ByVal pwszTitle As String, _
    ByVal pwszDisplayString As String, _
    ByVal dwDontUseColumn As Integer, _
    ByVal dwFlags As Integer, _
    ByVal pvReserved As IntPtr _
    ) As IntPtr

    ''' <summary>
    ''' Returns the certificate chosen in the dialog, or Nothing on cancel or on any exception,
    ''' whose message is shown first.
    ''' </summary>
    Private Shared Function doSelectCertificate() As System.Security.Cryptography.X509Certificates.X509Certificate2

        ' The parameterless X509Store is the current user's personal (My) store; it must be opened
        ' before StoreHandle can be passed to the dialog.
        Dim certStore As New System.Security.Cryptography.X509Certificates.X509Store()
        Dim ip As IntPtr

        Try
            certStore.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadOnly)
            ip = CryptUIDlgSelectCertificateFromStore(certStore.StoreHandle, IntPtr.Zero, "Osobní úložiště certifikátů", "Vyberte vhodný certifikát:", 0, 0, IntPtr.Zero)

            If ip <> IntPtr.Zero Then


                ' Wraps the native context returned by the dialog as a managed certificate.
                Dim certificate = New System.Security.Cryptography.X509Certificates.X509Certificate2(ip)


                ' test
                certificate.Verify()

                Return certificate

            Else
                Return Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        Finally
            ' Runs on every path, including after the Return statements above.
            certStore.Close()
        End Try

        ' *************** tady končí selectce certifikátu ******************


    End Function

    ''' <summary>
    ''' Signs the whole document with the certificate's private key. The empty reference Uri means
    ''' the entire document, and the enveloped transform leaves the Signature element itself out of
    ''' the digest, so it can be appended inside the root afterwards. Any exception shows a message,
    ''' and the End statement then stops the whole program.
    ''' </summary>
    Private Shared Sub doXmlSign(ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate2,
                                ByVal xmlDoc As System.Xml.XmlDocument)
        'toto se někde provádí při odesílání zprávy, ne hned po výběru certifikátu
        ' tady se vytváří elektronická pečeť

        'https://msdn.microsoft.com/en-us/library/vstudio/system.security.cryptography.csp.rsacryptoserviceprovider%28v=vs.110%29.aspx

        Dim cspParams As New System.Security.Cryptography.CspParameters()
        cspParams.KeyContainerName = "XML_DSIG_RSA_KEY"
        Dim rsaKey As New System.Security.Cryptography.RSACryptoServiceProvider(cspParams)
        Dim signedXml = New System.Security.Cryptography.Xml.SignedXml(xmlDoc)

        Try

            signedXml.SigningKey = certificate.PrivateKey
            Dim reference = New System.Security.Cryptography.Xml.Reference()

            reference.Uri = ""


            Dim env = New System.Security.Cryptography.Xml.XmlDsigEnvelopedSignatureTransform()


            reference.AddTransform(env)

            signedXml.AddReference(reference)
            signedXml.ComputeSignature()
            Dim xmlDigitalSignature = signedXml.GetXml()
            xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(xmlDigitalSignature, True))
            xmlDoc.Save("" & gCestaTemp & "EP_Test.xml")


        Catch ex As System.Security.Cryptography.CryptographicException

            MsgBox("Chybí klíč (karta, flash disk ...) pro načtení elektronického podpisu," & vbNewLine & "nebyl vybrán žádný certifikát !" & vbNewLine & vbNewLine & "Záznamy nebudou elektronicky podepisovány !!!", MsgBoxStyle.Critical, "Chyba načtení podpisu ...")
            End
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Chyba načtení podpisu ...")
            End
        End Try

    End Sub

    ''' <summary>
    ''' True when the temp folder exists and the given file is either absent or File_Delete reports
    ''' success, or when the folder was missing and Directory_Create reports success. Otherwise it
    ''' returns False, which makes Select_Certificate show its error box.
    ''' </summary>
    Private Shared Function Mozno_Pokracovat(InCelaCesta As String) As Boolean

        Mozno_Pokracovat = False

        If Directory_Exists(gCestaTemp) Then

            If File_Exists(InCelaCesta) Then
                If File_Delete(InCelaCesta) Then
                    Mozno_Pokracovat = True
                End If
            Else
                Mozno_Pokracovat = True
            End If

        Else
            If Directory_Create(gCestaTemp) Then
                Mozno_Pokracovat = True
            End If
        End If

    End Function

End Class
