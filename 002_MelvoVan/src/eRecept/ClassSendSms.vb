' Sends SMS messages through an HTTP gateway, either one message described in SendSms.tmp or a
' bulk message to each row marked "A" in a database table. Both public entry points read a
' line-based input file from the temp folder, fill the shared RecEReceptSms record and then call
' SendSms. SendSms signs the request with a salted hash built by RandomString and GetHash, then
' checks the gateway's XML reply. Errors are written through ClassFce.Zapis_Chyby_do_Answer_TMP
' rather than thrown. The bulk path also records each recipient's outcome in ODESLANESMSEMAIL
' through Zapis_SMS.
Imports System.Data.OleDb
Imports MelvoVan.Common
Imports NLog
Imports System.Net
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Security.Cryptography

Namespace eRecept
Public Class ClassSendSms

    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger

    Public Structure TypGynPrevenceSms
        Public SouborSms As String
        Public NazTabOdeslat As String
    End Structure

    Private Shared _recGynPrevenceSms As TypGynPrevenceSms

    ''' <summary>
    ''' Writes a sample five-line GynPrevenceSms.tmp in the layout GynPrevenceSms reads: data
    ''' folder, card-file database name, save folder, SMS text file name and recipient table name.
    ''' GynPrevenceSms calls it only when GlobalParams.ZVb6 is false.
    ''' </summary>
    Private Shared Sub Vzorove_Vytvoreni_GynPrevenceSms_TMP()
        ClassFce.File_Kill($"{ClassDekl.GCestaTemp}GynPrevenceSms.tmp")
        Using tw As New StreamWriter($"{ClassDekl.GCestaTemp}GynPrevenceSms.tmp", False, System.Text.Encoding.Default)
            tw.WriteLine(ClassDekl.GCestaData)
            ' The database name depends on ClassDekl.Medical: 5 and 6 both give KartotekaP.mdb,
            ' and any value outside 1 to 6 leaves the line empty. An empty line makes the later
            ' database existence check fail.
            If ClassDekl.Medical = 1 Then
                tw.WriteLine("KartotekaD.mdb")
            ElseIf ClassDekl.Medical = 2 Then
                tw.WriteLine("KartotekaI.mdb")
            ElseIf ClassDekl.Medical = 3 Then
                tw.WriteLine("KartotekaS.mdb")
            ElseIf ClassDekl.Medical = 4 Then
                tw.WriteLine("KartotekaG.mdb")
            ElseIf ClassDekl.Medical = 5 Then
                tw.WriteLine("KartotekaP.mdb")
            ElseIf ClassDekl.Medical = 6 Then
                tw.WriteLine("KartotekaP.mdb")
            Else
                tw.WriteLine("")
            End If
            tw.WriteLine(ClassDekl.GCestaSave)
            tw.WriteLine("GynPSmsSouborSms.txt")
            tw.WriteLine("GYNPREVENCESMSEMAILTEST")
            tw.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the text through textSms so the caller can put it straight into a shared field. It
    ''' returns False and leaves textSms empty when the read yields Nothing, and returns False after
    ''' logging when an exception is raised.
    ''' </summary>
    Private Shared Function Nacteni_Textu_SMS(celaCesta As String, ByRef textSms As String) As Boolean
        Try
            'Načtení textu ze souboru do proměnné textSms
            Dim sw As String = ClassFce.File_ReadAllText(celaCesta)
            If Not IsNothing(sw) Then
                ' Passes the text through ClassFce.Vymaz_Prvni_CrLf and then
                ' ClassFce.Vymaz_Posledni_CrLf before storing it.
                textSms = ClassFce.Vymaz_Posledni_CrLf(ClassFce.Vymaz_Prvni_CrLf(sw))
                Nacteni_Textu_SMS = True
            Else
                textSms = ""
                Nacteni_Textu_SMS = False
            End If
        Catch ex As Exception
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_Textu_SMS")
            Nacteni_Textu_SMS = False
        End Try
    End Function

    ''' <summary>
    ''' Logs one send attempt as a row in ODESLANESMSEMAIL. Today's date goes into DATSMS_A when the
    ''' send succeeded and into DATSMS_N when it failed. Exceptions are caught and logged, so a
    ''' failed insert does not stop the caller's loop over recipients.
    ''' </summary>
    Private Shared Sub Zapis_SMS(ByRef connection As OleDbConnection, spravne As Boolean, rc As String, prijme As String, icz As String, icp As String, uct As String)
        Try
            If spravne Then
                ' OleDb binds parameters by position rather than by name, so this array must list
                ' them in the same order as the placeholders in the INSERT.
                Dim prm As OleDbParameter() = {
                  New OleDbParameter("@prijme", prijme),
                  New OleDbParameter("@rc", rc),
                  New OleDbParameter("@datsms_a", Now.ToString("dd.MM.yyyy")),
                  New OleDbParameter("@icz", icz),
                  New OleDbParameter("@icp", icp),
                  New OleDbParameter("@uct", uct)
                }
                Dim sqlString As String = "INSERT INTO ODESLANESMSEMAIL (PRIJME,RC,DATSMS_A,ICZ,ICP,UCT) VALUES (@prijme,@rc,@datsms_a,@icz,@icp,@uct)"
                If ClassDbs.Execute_SqlBez(connection, sqlString, prm) <= 0 Then
                End If
            Else
                Dim prm As OleDbParameter() = {
                  New OleDbParameter("@prijme", prijme),
                  New OleDbParameter("@rc", rc),
                  New OleDbParameter("@datsms_n", Now.ToString("dd.MM.yyyy")),
                  New OleDbParameter("@icz", icz),
                  New OleDbParameter("@icp", icp),
                  New OleDbParameter("@uct", uct)
                }
                Dim sqlString As String = "INSERT INTO ODESLANESMSEMAIL (PRIJME,RC,DATSMS_N,ICZ,ICP,UCT) VALUES (@prijme,@rc,@datsms_n,@icz,@icp,@uct)"
                If ClassDbs.Execute_SqlBez(connection, sqlString, prm) <= 0 Then
                End If
            End If
        Catch ex As Exception
            'Zapsání chyby do souboru Answer.tmp
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_SMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the loop over recipients finishes, even if individual sends failed. Each
    ''' recipient's result is stored only in ODESLANESMSEMAIL, and any validation failure returns
    ''' False before anything is sent.
    ''' </summary>
    Public Shared Function GynPrevenceSms() As Boolean
        Dim lSpravne As Boolean

        Try
            If Not GlobalParams.ZVb6 Then
                Vzorove_Vytvoreni_GynPrevenceSms_TMP()
            End If

            'Kontrola , zda existuje vstpní soubor
            If Not ClassFce.File_Exists($"{ClassDekl.GCestaTemp}GynPrevenceSms.tmp") Then
                'Zapsání chyby do souboru Answer.tmp
                ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen soubor: GynPrevenceSms.tmp", "GynPrevenceSms")
                GynPrevenceSms = False
                Exit Function
            End If

            ' Inside this block, .SouborSms and .NazTabOdeslat refer to _recGynPrevenceSms. The
            ' nested block below clears the shared RecEReceptSms record so that no values from an
            ' earlier call reach SendSms.
            With _recGynPrevenceSms

                With RecEReceptSms
                    .Lekar = ""
                    .Pacient = ""
                    .Telefon = ""
                    .IdDokladu = ""
                    .OutErrStr = ""
                End With

                'Načtení dat ze souboru GynPrevenceSms.tmp
                Using sr As New StreamReader($"{ClassDekl.GCestaTemp}GynPrevenceSms.tmp", System.Text.Encoding.Default)
                    'Soubor předaný z ICS
                    If sr.Peek() >= 0 Then ClassDekl.GCestaData = sr.ReadLine()
                    ' A line missing from the input file leaves the matching global or field at
                    ' its previous value, because each read happens only while Peek still finds
                    ' data.
                    If sr.Peek() >= 0 Then ClassDekl.GKartotekaMdb = sr.ReadLine()
                    If sr.Peek() >= 0 Then ClassDekl.GCestaSave = sr.ReadLine()
                    If sr.Peek() >= 0 Then .SouborSms = sr.ReadLine()
                    If sr.Peek() >= 0 Then .NazTabOdeslat = sr.ReadLine()
                End Using

                'Kontrola, zda existuje databáze
                If Not ClassFce.File_Exists(IO.Path.Combine(ClassDekl.GCestaData, ClassDekl.GKartotekaMdb)) Then
                    'Zapsání chyby do souboru Answer.tmp
                    ClassFce.Zapis_Chyby_do_Answer_TMP($"Nebyl nalezen databázový soubor kartotéky:  {ClassDekl.GKartotekaMdb} !", "GynPrevenceSms")
                    GynPrevenceSms = False
                    Exit Function
                End If

                'Kontrola, zda existuje soubor s textem Sms
                If Not ClassFce.File_Exists(IO.Path.Combine(ClassDekl.GCestaSave, .SouborSms)) Then
                    'Zapsání chyby do souboru Answer.tmp
                    ClassFce.Zapis_Chyby_do_Answer_TMP($"Nebyl nalezen soubor s textem SMS:  {.SouborSms} !", "GynPrevenceSms")
                    GynPrevenceSms = False
                    Exit Function
                End If

                ' The SMS text is stored in RecEReceptSms.IdDokladu, because SendSms(False) sends
                ' that field as the message body.
                lSpravne = Nacteni_Textu_SMS(IO.Path.Combine(ClassDekl.GCestaSave, .SouborSms), RecEReceptSms.IdDokladu)
                If Not lSpravne Then
                    GynPrevenceSms = False
                    Exit Function
                End If

                ' This check is separate because a file made only of line breaks reads
                ' successfully but can be left empty after trimming.
                If Not ClassFce.Je_Text(RecEReceptSms.IdDokladu) Then
                    'Zapsání chyby do souboru Answer.tmp
                    ClassFce.Zapis_Chyby_do_Answer_TMP("Soubor s textem SMS je prázdný !", "GynPrevenceSms")
                    GynPrevenceSms = False
                    Exit Function
                End If

                'Kontrola, zda existuje  tabulka k odeslání
                If Not ClassDbs.Existence_TABULKY(ClassDbs.ConnStrKart, .NazTabOdeslat) Then
                    'Zapsání chyby do souboru Answer.tmp
                    ClassFce.Zapis_Chyby_do_Answer_TMP($"Schází tabulka s telefonními čísly:  {.NazTabOdeslat} !", "GynPrevenceSms")
                    GynPrevenceSms = False
                    Exit Function
                End If

                'Kontrola, zda existuje  tabulka ODESLANESMSEMAIL
                If Not ClassDbs.Existence_TABULKY(ClassDbs.ConnStrKart, "ODESLANESMSEMAIL") Then
                    'Zapsání chyby do souboru Answer.tmp
                    ClassFce.Zapis_Chyby_do_Answer_TMP("Schází tabulka s počty odeslaných Sms: ODESLANESMSEMAIL !", "GynPrevenceSms")
                    GynPrevenceSms = False
                    Exit Function
                End If

                'Smazání souboru Answer.tmp
                ClassFce.File_Kill($"{ClassDekl.GCestaTemp}Answer.tmp")

                ' Deleting Answer.tmp first means a run that reaches this point starts without it,
                ' so only errors logged while sending, such as those from Zapis_SMS, can appear in
                ' it.
                Using connection As New OleDbConnection(ClassDbs.ConnStrKart)
                    connection.Open()
                    'Načtení pacientů z tabulky
                    Dim tbl As DataTable = ClassDbs.MakeDataTableBez(connection, $"SELECT * FROM {.NazTabOdeslat} WHERE AN=@an", New OleDbParameter("@an", "A"))
                    If tbl?.Rows.Count > 0 Then
                        For i As Integer = 0 To tbl?.Rows.Count - 1
                            ' Columns are read by position: column 2 is the phone number. Columns
                            ' 3 to 7 are passed to Zapis_SMS in order as rc, prijme, icz, icp and
                            ' uct.
                            RecEReceptSms.Telefon = tbl?.Rows(i).Item(2).ToString()
                            If SendSms(False) Then
                                lSpravne = True
                            Else
                                lSpravne = False
                            End If
                            Zapis_SMS(connection, lSpravne, tbl?.Rows(i).Item(3).ToString(), tbl?.Rows(i).Item(4).ToString(), tbl?.Rows(i).Item(5).ToString(), tbl?.Rows(i).Item(6).ToString(), tbl?.Rows(i).Item(7).ToString())
                        Next
                    End If
                End Using

            End With
            'Provedeno v pořádku
            GynPrevenceSms = True

        Catch ex As Exception
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "GynPrevenceSms")
            GynPrevenceSms = False
        End Try
    End Function

    ''' <summary>
    ''' Writes a sample four-line SendSms.tmp in the layout SendSms_from_TMP reads: doctor, patient,
    ''' phone number and message text. An empty first line leaves the doctor field blank.
    ''' </summary>
    Private Shared Sub Vzorove_Vytvoreni_SMS_TMP()
        Dim myText As String = "Objednejte se a dostavte se na preventivní prohlídku. MUDr. Testovací Josef"
        ClassFce.File_Kill($"{ClassDekl.GCestaTemp}SendSms.tmp")
        Using tw As New StreamWriter($"{ClassDekl.GCestaTemp}SendSms.tmp", False, System.Text.Encoding.Default)
            tw.WriteLine("")
            tw.WriteLine("Jan Novák")
            tw.WriteLine("+420123456789")
            tw.WriteLine(myText)
        End Using
    End Sub

    ''' <summary>
    ''' Sends one SMS from SendSms.tmp. On success Answer.tmp contains NOERRORS; on failure it
    ''' receives the gateway or exception message from RecEReceptSms.OutErrStr.
    ''' </summary>
    Public Shared Function SendSms_from_TMP() As Boolean
        Try
            If Not GlobalParams.ZVb6 Then
                Vzorove_Vytvoreni_SMS_TMP()
            End If

            'Kontrola , zda existuje vstpní soubor
            If Not ClassFce.File_Exists($"{ClassDekl.GCestaTemp}SendSms.tmp") Then
                'Zapsání chyby do souboru Answer.tmp
                ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen soubor: SendSms.tmp", "SendSms_from_TMP")
                SendSms_from_TMP = False
                Exit Function
            End If

            With RecEReceptSms
                .Lekar = ""
                .Pacient = ""
                .Telefon = ""
                .IdDokladu = ""
                .OutErrStr = ""
            End With

            'Načtení dat ze souboru SendSms.tmp
            Using sr As New StreamReader($"{ClassDekl.GCestaTemp}SendSms.tmp", System.Text.Encoding.Default)
                'Soubor předaný z ICS
                If sr.Peek() >= 0 Then RecEReceptSms.Lekar = sr.ReadLine()
                If sr.Peek() >= 0 Then RecEReceptSms.Pacient = sr.ReadLine()
                If sr.Peek() >= 0 Then RecEReceptSms.Telefon = sr.ReadLine()
                ' The fourth line is the message text, which is kept in IdDokladu as in the bulk
                ' path.
                If sr.Peek() >= 0 Then RecEReceptSms.IdDokladu = sr.ReadLine()
            End Using

            With RecEReceptSms

                ' Passing True makes SendSms put "Od: " and the doctor's name on a first line
                ' before the message.
                If SendSms(True) Then
                    'Vytvoření souboru Answer.tmp
                    Using tw As New StreamWriter($"{ClassDekl.GCestaTemp}Answer.tmp", False, System.Text.Encoding.Default)
                        tw.WriteLine("NOERRORS")
                        tw.Close()
                    End Using
                    SendSms_from_TMP = True
                Else
                    'Zapsání chyby do souboru Answer.tmp
                    ClassFce.Zapis_Chyby_do_Answer_TMP(.OutErrStr, "SendSms_from_TMP")
                    SendSms_from_TMP = False
                End If

            End With

        Catch ex As Exception
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "SendSms_from_TMP")
            SendSms_from_TMP = False
        End Try

    End Function

    ''' <summary>
    ''' Builds the salt for the auth hash. One call to GetBytes fills a 33-byte array (upper bound
    ''' 32). Byte 0 sets the length to 15 plus bytes(0) Mod 18, which is 15 to 32, so bytes 1
    ''' through the length always fall inside the array. For example, bytes(0) = 40 gives 40 Mod 18
    ''' = 4, so the salt has 19 characters.
    ''' </summary>
    Private Shared Function RandomString() As String
        Const chars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789"
        Dim builder As New StringBuilder()
        Dim bytes(32) As Byte
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(bytes)
        End Using
        Dim length As Integer = 15 + bytes(0) Mod 18
        For i = 1 To length
            ' Each byte is mapped onto the 62 allowed characters. For example, a byte of 200 gives
            ' 200 Mod 62 = 14, which selects "O".
            Dim index As Integer = bytes(i) Mod chars.Length
            builder.Append(chars.Substring(index, 1))
        Next i
        Return builder.ToString()
    End Function


    ''' <summary>
    ''' Returns the MD5 digest of the UTF-8 bytes of the input as 32 uppercase hexadecimal
    ''' characters, two per byte because of the "X2" format.
    ''' </summary>
    Private Shared Function GetHash(theInput As String) As String
        Using hasher As MD5 = MD5.Create()
            Dim hash As Byte() = hasher.ComputeHash(System.Text.Encoding.UTF8.GetBytes(theInput))

            Dim sBuilder As New StringBuilder()

            For i As Integer = 0 To hash.Length - 1
                sBuilder.Append(hash(i).ToString("X2"))
            Next i

            Return sBuilder.ToString()
        End Using
    End Function

    Public Structure TypEReceptSms
        Public Lekar As String
        Public Pacient As String
        Public Telefon As String
        Public IdDokladu As String
        Public OutErrStr As String
    End Structure

    ''' <summary>
    ''' Shared state that both entry points fill before calling SendSms, which reads its fields and
    ''' writes OutErrStr on failure. Calls running at the same time would overwrite each other's
    ''' values.
    ''' </summary>
    Public Shared RecEReceptSms As TypEReceptSms

    ''' <summary>
    ''' The login is sent in the query string. The password is never sent itself; it only forms the
    ''' start of the string that GetHash digests.
    ''' </summary>
    Private Const CLogin = "YOUR_LOGIN"
    Private Const CPassword = "YOUR_PASSWORD"
    ' SMS gateway; the appSetting SMS_URL may point it elsewhere.
    Private Shared ReadOnly MyUrl As String = If(System.Configuration.ConfigurationManager.AppSettings("SMS_URL"), "https://api.smsbrana.cz/smsconnect/http.php")

    ''' <summary>
    ''' Each call uses a new time and salt, and auth is the hash of password, time and salt joined
    ''' in that order. Returns True only for HTTP 200 with err equal to "0"; otherwise OutErrStr
    ''' holds the reason.
    ''' </summary>
    Public Shared Function SendSms(odKoho As Boolean) As Boolean
        Dim myFullUrl As String = ""
        Dim myTime As String = ""
        Dim mySalt As String = ""
        Dim myAuth As String = ""
        'It is needed to create System.Net.HttpWebRequest object that will hold both the options and the body of request.
        With RecEReceptSms
            Try

                ' "T" is not a format specifier, so it appears literally between the date and time
                ' parts of the timestamp.
                myTime = Now.ToString("yyyyMMddTHHmmss")
                mySalt = RandomString()
                myAuth = GetHash(CPassword & myTime & mySalt)

                If odKoho Then
                    ' The phone number and message are escaped with Uri.EscapeDataString so that
                    ' characters such as spaces, "&" and the CrLf do not break the query string. A
                    ' Nothing phone number is sent as an empty value.
                    myFullUrl = MyUrl & "?login=" & CLogin & "&time=" & myTime & "&salt=" & mySalt & "&auth=" & myAuth & "&action=send_sms&number=" & Uri.EscapeDataString(If(.Telefon, "")) & "&message=" & Uri.EscapeDataString("Od: " & .Lekar & vbCrLf & .IdDokladu)
                Else
                    myFullUrl = MyUrl & "?login=" & CLogin & "&time=" & myTime & "&salt=" & mySalt & "&auth=" & myAuth & "&action=send_sms&number=" & Uri.EscapeDataString(If(.Telefon, "")) & "&message=" & Uri.EscapeDataString(If(.IdDokladu, ""))
                End If

                ' HttpWebRequest.GetResponse throws a WebException for many non-success statuses,
                ' so those failures reach the WebException handler below instead of the status
                ' check.
                Dim req As HttpWebRequest = DirectCast(WebRequest.Create(myFullUrl), HttpWebRequest)
                'It is needed to create System.Net.HttpWebResponse object that will retrieve the response to the HTTP request that is sent to your web server.
                Using res As HttpWebResponse = DirectCast(req.GetResponse(), HttpWebResponse)
                'Retrieving is done by calling GetResponseStream method:

                Using reader = New StreamReader(res.GetResponseStream())

                Dim contents = reader.ReadToEnd()
                ' The raw reply is saved before any check, so ResponseSms.xml always holds the
                ' most recent gateway answer, including failed ones. Each call overwrites it.
                File.WriteAllText($"{ClassDekl.GCestaTemp}ResponseSms.xml", contents, System.Text.Encoding.Default)

                If res.StatusCode <> HttpStatusCode.OK Then
                    .OutErrStr = res.StatusDescription.ToString()
                    res.Close()
                    Return False
                End If
                ' The gateway also refuses with HTTP 200: an err other than 0 in the answer says the
                ' message was not sent.
                Dim errKod As String = System.Xml.Linq.XElement.Parse(contents).Element("err")?.Value
                If errKod <> "0" Then
                    .OutErrStr = "SMS brána vrátila chybu " & errKod
                    Return False
                End If
                res.Close()
                Return True
                End Using
                End Using

            Catch ex As WebException
                .OutErrStr = ex.Message
                Return False
            Catch ex As Exception
                .OutErrStr = ex.Message
                Return False
            End Try
        End With
    End Function
End Class

End Namespace
