' Builds the XML message from files left in the temp folder, signs it with the certificate
' recorded by the selection step and writes the result to EP_Xml.xml. Write_Signature clears
' earlier outputs and needs EP_SerNum.sn, EP_Dekurs.txt and EP_Cfg.cfg to exist. It reads them
' into the shared globals gStr_EP_SerNum, gCfg and gStr_EP_Dekurs, and Fill_XML then turns those
' globals into a body_type, so the reads must come first. SerializeToXml produces text without a
' declaration, a version-1.0 declaration is added, FindCerts looks the certificate up by serial
' number, and doXmlSign appends an enveloped signature and writes the files. EP_Xml.xml is deleted
' at the start and again on each failure path.
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.IO

Public Class WriteSignature


    ''' <summary>
    ''' Returns quietly without output when any of the three input files is missing; errors show a
    ''' message only when gHlaAll is True.
    ''' </summary>
    Public Shared Sub Write_Signature()

        ' verze s výběrem certifikátu + označením pro služby, že má XML načíst na základě certifikátu

        Dim mySignCertificate As X509Certificate2


        If File_Exists(gCestaTemp & "Source.Xml") = True Then
            File_Delete(gCestaTemp & "Source.Xml")
        End If
        If File_Exists(gCestaTemp & "Target.Xml") = True Then
            File_Delete(gCestaTemp & "Target.Xml")
        End If
        ' This deletion must happen before signing, because doXmlSign appends to EP_Xml.xml rather
        ' than overwriting it.
        If File_Exists(gCestaTemp & "EP_Xml.xml") = True Then
            File_Delete(gCestaTemp & "EP_Xml.xml")
        End If

        If File_Exists("" & gCestaTemp & "EP_SerNum.sn") = True Then
        Else
            Exit Sub
        End If

        If File_Exists("" & gCestaTemp & "EP_Dekurs.txt") = True Then
        Else
            Exit Sub
        End If

        If File_Exists("" & gCestaTemp & "EP_Cfg.cfg") = True Then
        Else
            Exit Sub
        End If

        Dim vN As Short             '* Používá se pro FileOpen


        Try

            ''''''''''''''''''''''''''''''''''''''''''''''''
            '' načtení souboru vybraného certifikátu S/N
            '''''''''''''''''''''''''''''''''''''''''''''''''
            vN = FreeFile()
            ' Only the first line, the serial number written by Select_Certificate, is read; the
            ' subject-name line is ignored here.
            FileOpen(vN, "" & gCestaTemp & "EP_SerNum.sn", OpenMode.Input)
            gStr_EP_SerNum = LineInput(vN) '-
            FileClose(vN) '-

            ''''''''''''''''''''''''''''''''''''''''''''''
            '' načtu obsah souboru s CFG
            ''''''''''''''''''''''''''''''''''''''''''''''
            vN = FreeFile()
            FileOpen(vN, "" & gCestaTemp & "EP_Cfg.cfg", OpenMode.Input)
            ' The file needs at least seven lines, because LineInput past the end throws and the
            ' catch below then abandons the run. Fill_XML maps these slots in order to
            ' identifikace, uzivatel, zarizeni, odbornost, produktkod, icz and icp.
            gCfg(0) = LineInput(vN) '-
            gCfg(1) = LineInput(vN) '-
            gCfg(2) = LineInput(vN) '-
            gCfg(3) = LineInput(vN) '-
            gCfg(4) = LineInput(vN) '-
            gCfg(5) = LineInput(vN) '-
            gCfg(6) = LineInput(vN) '-
            FileClose(vN) '-

            ''''''''''''''''''''''''''''''''''''''''''
            '' načtení zprávy pro EP dekursu
            ''''''''''''''''''''''''''''''''''''''''''
            vN = FreeFile()
            FileOpen(vN, "" & gCestaTemp & "EP_Dekurs.txt", OpenMode.Binary)
            ' Binary mode, with a string pre-filled to the file's byte length, makes FileGet read
            ' the whole file, line breaks included, in one call; an empty file gives an empty
            ' string.
            gStr_EP_Dekurs = Space(LOF(vN))
            FileGet(vN, gStr_EP_Dekurs)
            FileClose(vN)


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' vyplním data do struktury
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim bodyXML As body_type = Fill_XML()


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' vyserializuji to do XML
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim MyXML As String = SerializeToXml(Of body_type)(bodyXML)


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' zajistím, aby mi dělal hlavičku
            ' <?xml version="1.0"?>
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim MyXMLDoc As New XmlDocument

            MyXMLDoc.LoadXml(MyXML)

            Dim Deklarace As XmlDeclaration
            ' Nothing for encoding and standalone gives a bare version-1.0 declaration.
            ' SerializeToXml left out its own declaration, so the document ends up with only this
            ' one, placed before the root element.
            Deklarace = MyXMLDoc.CreateXmlDeclaration("1.0", Nothing, Nothing)

            Dim Root As XmlElement
            Root = MyXMLDoc.DocumentElement

            MyXMLDoc.InsertBefore(Deklarace, Root)
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            'in Development the certificate is in the Current User Store.
            mySignCertificate = FindCerts(gStr_EP_SerNum)

            If Not IsNothing(mySignCertificate) Then

                ' pokud jsem načetl certifikát


                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' tady začíná vlastní ceremonie elektronického podpisu
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                doXmlSign(mySignCertificate, MyXMLDoc)




                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' SMAZAT
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                If File_Exists(gCestaTemp & "Source.Xml") = True Then
                    ' Source.Xml is an intermediate copy that doXmlSign reads back; only
                    ' EP_Xml.xml is kept.
                    File_Delete(gCestaTemp & "Source.Xml")
                End If
                If File_Exists(gCestaTemp & "Target.Xml") = True Then
                    File_Delete(gCestaTemp & "Target.Xml")
                End If

            End If


        Catch ex As Exception


            ' vN still holds the last file number from FreeFile, so a file left open by a failed
            ' read is closed here.
            If vN <> 0 Then FileClose(vN)
            If gHlaAll = True Then MsgBox(ex.Message)
            If File_Exists(gCestaTemp & "EP_Xml.xml") = True Then File_Delete(gCestaTemp & "EP_Xml.xml")

            Exit Sub

        End Try

    End Sub


    ''' <summary>
    ''' Copies the fixed company data and the config slots into a new body_type. ReDim with upper
    ''' bound 1 makes two lekar slots, and only index 0 is filled. A config field is set only when
    ''' Je_Text returns True for it; otherwise it keeps its default. The EP_Dekurs.txt contents go
    ''' into data unchanged.
    ''' </summary>
    Private Shared Function Fill_XML() As body_type

        Dim NovejXML As New body_type

        NovejXML.firma = New firma_type() '**** v tuto chvíli se vytvoří pr základ pro firmu
        NovejXML.firma.nazev = "Example Systems"
        NovejXML.firma.ico = "12345678"
        NovejXML.firma.rejstrik = "Firma je vedena u krajského soudu, oddíl C, vložka 0000, ze dne 01.01.2000"
        '**** v tuto chvíli se vytvoří kostra pr lekaře a založí se jeden prvek.

        ReDim NovejXML.lekar(1)
        NovejXML.lekar(0) = New lekar_type()

        ' Pokud se posíla klinika, pak se do pole lekar(0).identifikace=ICZ dáva identifikace lekaře (lékařská služba apod), přednotnice nebo primářky.

        If Je_Text(gCfg(0)) = True Then NovejXML.lekar(0).identifikace = gCfg(0)

        If Je_Text(gCfg(1)) = True Then NovejXML.lekar(0).uzivatel = gCfg(1)

        If Je_Text(gCfg(2)) = True Then NovejXML.lekar(0).zarizeni = gCfg(2)
        If Je_Text(gCfg(3)) = True Then NovejXML.lekar(0).odbornost = gCfg(3)
        If Je_Text(gCfg(4)) = True Then NovejXML.lekar(0).produktkod = gCfg(4)

        ' icz a icp
        If Je_Text(gCfg(5)) = True Then NovejXML.lekar(0).icz = gCfg(5)
        If Je_Text(gCfg(6)) = True Then NovejXML.lekar(0).icp = gCfg(6)


        NovejXML.data = gStr_EP_Dekurs

        Return NovejXML

    End Function


    ''' <summary>
    ''' Uses an XmlWriter over a MemoryStream, so the output has no declaration and is ASCII-encoded
    ''' and indented. In text content, characters outside ASCII are written as numeric character
    ''' references.
    ''' </summary>
    Private Shared Function SerializeToXml(Of T)(ByVal BodyXml As T) As String

        Dim serializer = New XmlSerializer(GetType(T))


        'https://social.msdn.microsoft.com/Forums/vstudio/en-US/b551fe46-7898-4e2c-8cd7-3b22e1aaa7fd/how-to-prevent-adding-encoding-in-xml-header-during-deserialization?forum=csharpgeneral

        Dim settings As New XmlWriterSettings
        settings.OmitXmlDeclaration = True

        settings.Encoding = System.Text.Encoding.ASCII

        settings.Indent = True

        Dim mStream As New MemoryStream()
        Dim writer As XmlWriter = XmlWriter.Create(mStream, settings)
        Dim Reader As New StreamReader(mStream)


        serializer.Serialize(writer, BodyXml)
        ' Serialize flushes the writer, which leaves the stream positioned at its end. Rewinding
        ' is what lets ReadToEnd return the text instead of an empty string.
        mStream.Position = 0

        Dim resultText As String = Reader.ReadToEnd()

        Return resultText.ToString

    End Function


    ''' <summary>
    ''' validOnly False means expired or untrusted certificates still match. An empty result makes
    ''' certCol(0) throw ArgumentOutOfRangeException, which is reported as a missing certificate,
    ''' while any other error shows its own message. Both paths delete EP_Xml.xml and return
    ''' Nothing.
    ''' </summary>
    Private Shared Function FindCerts(serialNumber As String) As X509Certificate2

        Try

            Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            ' OpenExistingOnly opens the store read-only and fails if it does not exist, instead
            ' of creating it.
            store.Open(OpenFlags.OpenExistingOnly)
            Dim certCol As X509Certificate2Collection = store.Certificates.Find(X509FindType.FindBySerialNumber, serialNumber, False)

            store.Close()

            Return certCol(0)

        Catch ex1 As ArgumentOutOfRangeException

            If gHlaAll = True Then MsgBox("Nebyl nalezen certifikát s příslušným sériovým číslem !")

            If File_Exists(gCestaTemp & "EP_Xml.xml") = True Then File_Delete(gCestaTemp & "EP_Xml.xml")

            Return Nothing

        Catch ex As Exception

            If gHlaAll = True Then MsgBox(ex.Message)
            If File_Exists(gCestaTemp & "EP_Xml.xml") = True Then File_Delete(gCestaTemp & "EP_Xml.xml")

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Signs in the same way as the selection step: the empty reference Uri covers the whole
    ''' document, and the enveloped transform excludes the Signature element, which is then appended
    ''' as the root's last child.
    ''' </summary>
    Private Shared Sub doXmlSign(ByVal certificate As X509Certificate2,
                         ByVal xmlDoc As XmlDocument)

        Dim cspParams As New System.Security.Cryptography.CspParameters()
        cspParams.KeyContainerName = "XML_DSIG_RSA_KEY"
        Dim rsaKey As New System.Security.Cryptography.RSACryptoServiceProvider(cspParams)

        Dim signedXml = New SignedXml(xmlDoc)

        Try

            signedXml.SigningKey = certificate.PrivateKey
            Dim reference = New System.Security.Cryptography.Xml.Reference()

            reference.Uri = ""

            Dim env = New XmlDsigEnvelopedSignatureTransform()


            reference.AddTransform(env)
            signedXml.AddReference(reference)

            signedXml.ComputeSignature()

            Dim xmlDigitalSignature = signedXml.GetXml()

            xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(xmlDigitalSignature, True))


            ' Set before saving so that Save writes the tree as it was signed, without adding
            ' indentation. Extra whitespace nodes would change the signed content, and the
            ' signature would no longer verify.
            xmlDoc.PreserveWhitespace = True
            xmlDoc.Save("" & gCestaTemp & "Source.Xml")

            'váže dohromady načtení XML (Source) a načtení signature !!!!!
            Dim Doc1 As String
            ' The saved file is read back and appended to EP_Xml.xml, which Write_Signature
            ' emptied beforehand. The third argument True means append, and with ASCII-only
            ' content the Encoding.Default rewrite keeps the same bytes.
            Doc1 = My.Computer.FileSystem.ReadAllText("" & gCestaTemp & "Source.Xml")


            My.Computer.FileSystem.WriteAllText("" & gCestaTemp & "EP_Xml.xml", Doc1, True, System.Text.Encoding.Default)

            Return

        Catch ex1 As System.Security.Cryptography.CryptographicException

            ' Signing failures are reported only when gHlaAll is True; EP_Xml.xml is removed so no
            ' partial output remains.
            If gHlaAll = True Then MsgBox(ex1.Message)

            If File_Exists(gCestaTemp & "EP_Xml.xml") = True Then File_Delete(gCestaTemp & "EP_Xml.xml")

        Catch ex As Exception

            If gHlaAll = True Then MsgBox(ex.Message)

            If File_Exists(gCestaTemp & "EP_Xml.xml") = True Then File_Delete(gCestaTemp & "EP_Xml.xml")

        End Try

    End Sub

End Class
