Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions
Imports NLog

Namespace Common
''' <summary>
''' Shared helpers of the part. A Module, so that files importing MelvoVan.Common call them
''' unqualified and Je_Text / DoplnLomitko also work as extensions of String.
''' </summary>
Public Module ClassFce
    Private ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

#Region "Souborové funkce"
    Public Function File_Exists(ByVal inCelaCesta As String) As Boolean
        Try
            File_Exists = System.IO.File.Exists(inCelaCesta)
        Catch
            File_Exists = False
        End Try
    End Function
    ''' <summary>
    ''' A file that is already missing counts as success.
    ''' </summary>
    Public Function File_Kill(ByVal inCelaCesta As String) As Boolean
        Try
            If System.IO.File.Exists(inCelaCesta) Then System.IO.File.Delete(inCelaCesta)
            File_Kill = True
        Catch ex As Exception
            File_Kill = False
        End Try
    End Function
    Public Function Directory_Exists(ByVal inCelaCesta As String) As Boolean
        Try
            Directory_Exists = System.IO.Directory.Exists(inCelaCesta)
        Catch
            Directory_Exists = False
        End Try
    End Function
    ''' <summary>
    ''' Whole text in the system ANSI code page, "" when it can't be read.
    ''' </summary>
    Public Function File_ReadAllText(ByVal inCelaCesta As String) As String
        Try
            Return System.IO.File.ReadAllText(inCelaCesta, Encoding.Default)
        Catch ex As Exception
            Logger.Error(ex)
            Return ""
        End Try
    End Function
#End Region

#Region "Převody"
    ''' <summary>
    ''' Text of the value, trimmed unless inTrim is False, apostrophes turned into spaces; "" for
    ''' Nothing.
    ''' </summary>
    Public Function MyStr(ByVal inVar As Object, Optional ByVal inTrim As Boolean = True) As String
        Dim myv As String
        Try
            myv = inVar.ToString()
            If String.IsNullOrEmpty(myv) Then
                myv = ""
            Else
                If inTrim Then myv = myv.Trim()
            End If
            MyStr = myv.Replace("'"c, " "c)
        Catch
            MyStr = ""
        End Try
    End Function
    Public Function Je_Text(ByVal inVar As Object) As Boolean
        Try
            Je_Text = inVar IsNot Nothing AndAlso MyStr(inVar, True).Length > 0
        Catch
            Je_Text = False
        End Try
    End Function
    <Extension()>
    Public Function Je_Text(ByVal inStr As String) As Boolean
        Return Je_Text(CObj(inStr))
    End Function
    Public Function Neni_Text(ByVal inVar As Object) As Boolean
        Return Not Je_Text(inVar)
    End Function
    ''' <summary>
    ''' 0 for Nothing, DBNull, empty or unreadable text.
    ''' </summary>
    Public Function MyCInt(ByVal inVar As Object) As Integer
        Try
            If inVar Is Nothing OrElse IsDBNull(inVar) OrElse MyStr(inVar).Length = 0 Then Return 0
            MyCInt = Convert.ToInt32(inVar)
        Catch
            MyCInt = 0
        End Try
    End Function
    Public Function MyCLng(ByVal inVar As Object) As Long
        Try
            If inVar Is Nothing OrElse IsDBNull(inVar) OrElse MyStr(inVar).Length = 0 Then Return 0
            MyCLng = Convert.ToInt64(inVar)
        Catch
            MyCLng = 0
        End Try
    End Function
    Public Function MyCSng(ByVal inVar As Object) As Single
        Try
            If inVar Is Nothing OrElse IsDBNull(inVar) OrElse MyStr(inVar).Length = 0 Then Return 0
            Return CSng(inVar)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function MyCDbl(ByVal inVar As Object) As Double
        Try
            If inVar Is Nothing OrElse IsDBNull(inVar) OrElse MyStr(inVar).Length = 0 Then Return 0
            Return CDbl(inVar)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' "1" of the exchange files as True, anything else False.
    ''' </summary>
    Public Function Dej_TF_01(ByVal inStr As String) As Boolean
        Return MyStr(inStr, True) = "1"
    End Function
    ''' <summary>
    ''' At most inDelka characters, trimmed first when inTrim is set.
    ''' </summary>
    Public Function Orez(ByVal inStr As String, ByVal inDelka As Integer, Optional ByVal inTrim As Boolean = True) As String
        Dim s As String = If(inStr, "")
        If inTrim Then s = s.Trim()
        If s.Length > inDelka Then s = s.Substring(0, inDelka)
        Return s
    End Function
    Public Function RemoveDiacritics(ByVal inStr As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In If(inStr, "").Normalize(NormalizationForm.FormD)
            If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then sb.Append(c)
        Next
        Return sb.ToString().Normalize(NormalizationForm.FormC)
    End Function
    ''' <summary>
    ''' Birth number with the slash after the sixth digit: "1234567890" gives "123456/7890".
    ''' </summary>
    <Extension()>
    Public Function DoplnLomitko(ByVal inRc As String) As String
        Dim rc As String = MyStr(inRc, True)
        If rc.Length >= 9 AndAlso Not rc.Contains("/") AndAlso Vsechno_Cislice(rc) Then rc = rc.Substring(0, 6) & "/" & rc.Substring(6)
        Return rc
    End Function
    ''' <summary>
    ''' Digits of the ICP written as letters (0 = A ... 9 = J), other characters kept.
    ''' </summary>
    Public Function Prevod_ICP_na_Pismena(ByVal inIcp As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In MyStr(inIcp, True)
            If Char.IsDigit(c) Then sb.Append(ChrW(AscW("A"c) + AscW(c) - AscW("0"c))) Else sb.Append(c)
        Next
        Return sb.ToString()
    End Function
    Public Function Vymaz_Prvni_CrLf(ByVal inStr As String) As String
        Dim s As String = If(inStr, "")
        If s.StartsWith(vbCrLf) Then s = s.Substring(vbCrLf.Length)
        Return s
    End Function
    Public Function Vymaz_Posledni_CrLf(ByVal inStr As String) As String
        Dim s As String = If(inStr, "")
        If s.EndsWith(vbCrLf) Then s = s.Substring(0, s.Length - vbCrLf.Length)
        Return s
    End Function
    Public Function Vymaz_Okraje_CrLf(ByVal inStr As String) As String
        Return Vymaz_Posledni_CrLf(Vymaz_Prvni_CrLf(inStr))
    End Function
#End Region

#Region "Kontroly"
    ''' <summary>
    ''' Date "d.M.yyyy" (one or two digits for day and month). Empty text passes only with
    ''' inMoznoPrazdny; a date before inMinDatum ("dd.MM.yyyy", "" for none) fails.
    ''' </summary>
    Public Function Platne_Datum(ByVal inDateStr As String, Optional ByVal inMoznoPrazdny As Boolean = False, Optional ByVal inMinDatum As String = "") As Boolean
        Dim formats() As String = {"d.MM.yyyy", "dd.MM.yyyy", "dd.M.yyyy", "d.M.yyyy"}
        Dim datum As Date, minDatum As Date
        Try
            If Not Je_Text(inDateStr) Then Return inMoznoPrazdny
            ' Convert.ToString(Date) adds the time of day ("15.12.2026 0:00:00"); an unset Date is 1.1.0001.
            If Not Date.TryParseExact(inDateStr.Trim().Split(" "c)(0), formats, CultureInfo.InvariantCulture, DateTimeStyles.None, datum) OrElse datum = Date.MinValue Then Return False
            If Je_Text(inMinDatum) AndAlso Date.TryParseExact(inMinDatum.Trim(), formats, CultureInfo.InvariantCulture, DateTimeStyles.None, minDatum) Then
                If datum < minDatum Then Return False
            End If
            Return True
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A date taken from a service reply is valid unless it was never set.
    ''' </summary>
    Public Function Platne_Datum(ByVal inDatum As Date) As Boolean
        Return inDatum > Date.MinValue
    End Function
    ''' <summary>
    ''' Time of day in the given format, e.g. "HH:mm:ss".
    ''' </summary>
    Public Function Platny_Cas(ByVal inCasStr As String, ByVal inMoznoPrazdny As Boolean, ByVal inFormat As String) As Boolean
        Dim cas As Date
        If Not Je_Text(inCasStr) Then Return inMoznoPrazdny
        Return Date.TryParseExact(inCasStr.Trim(), inFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, cas)
    End Function
    Public Function Platny_Email(ByVal inEmail As String, Optional ByVal inMoznoPrazdny As Boolean = False, Optional ByVal inTrim As Boolean = True) As Boolean
        Dim s As String = If(inEmail, "")
        If inTrim Then s = s.Trim()
        If s.Length = 0 Then Return inMoznoPrazdny
        Return Regex.IsMatch(s, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function
    ''' <summary>
    ''' Digits and spaces, optionally "+420" at the start.
    ''' </summary>
    Public Function Platny_Telefon(ByVal inTelefon As String, Optional ByVal inMoznoPrazdny As Boolean = False) As Boolean
        If Not Je_Text(inTelefon) Then Return inMoznoPrazdny
        Return Regex.IsMatch(inTelefon.Trim(), "^(\+420)?[0-9 ]+$")
    End Function
    Public Function Vsechno_Cislice(ByVal inStr As String) As Boolean
        Return Not String.IsNullOrEmpty(inStr) AndAlso inStr.All(Function(c) c >= "0"c AndAlso c <= "9"c)
    End Function
    ''' <summary>
    ''' Orientation number: empty, at most 4 digits, or at most 3 digits and one letter without diacritics.
    ''' </summary>
    Public Function Test_CisOri(ByVal inCisOri As String) As Boolean
        Return Regex.IsMatch(MyStr(inCisOri, True), "^([0-9]{0,4}|[0-9]{1,3}[A-Za-z])$")
    End Function
    ''' <summary>
    ''' Decision number: 17 digits and a digit or a letter E-Z except K (DPN all digits, NP e.g.
    ''' 95209383241227006L), or 7 digits and such a letter, before or after them (NP, e.g. 1234561N).
    ''' </summary>
    Public Function Test_CislaRozhodnuti(ByVal inCislo As String) As Boolean
        Return Regex.IsMatch(MyStr(inCislo, True), "^([0-9]{17}[0-9E-JL-Z]|[0-9]{7}[E-JL-Z]|[E-JL-Z][0-9]{7})$")
    End Function
#End Region

#Region "Answer.tmp"
    ''' <summary>
    ''' One line of the answer file.
    ''' </summary>
    Public Sub Pis_Answer(ByVal inSw As StreamWriter, ByVal inHodnota As Object)
        inSw.WriteLine(inHodnota)
    End Sub
    ''' <summary>
    ''' inPocet empty lines, standing for fields that did not come back.
    ''' </summary>
    Public Sub Pis_Answer_X(ByVal inSw As StreamWriter, ByVal inPocet As Integer)
        For i As Integer = 1 To inPocet
            inSw.WriteLine("")
        Next
    End Sub
    ''' <summary>
    ''' Error answer: the procedure on the first line, the message on the second, in place of any
    ''' earlier Answer.tmp.
    ''' </summary>
    Public Sub Zapis_Chyby_do_Answer_TMP(ByVal inErrStr As String, ByVal inOdkud As String)
        Zapis_Chyby_do_Souboru(GCestaTemp & "Answer.tmp", inErrStr, inOdkud)
    End Sub
    ''' <summary>
    ''' Error of a print, in Tisk.tmp in the same form as the error answer.
    ''' </summary>
    Public Sub Zapis_Chyby_do_Tisk_TMP(ByVal inErrStr As String, ByVal inOdkud As String)
        Zapis_Chyby_do_Souboru(GCestaTemp & "Tisk.tmp", inErrStr, inOdkud)
    End Sub
    Private Sub Zapis_Chyby_do_Souboru(ByVal inCelaCesta As String, ByVal inErrStr As String, ByVal inOdkud As String)
        Try
            Logger.Error(inOdkud & ": " & inErrStr)
            Using sw As New StreamWriter(inCelaCesta, False, Encoding.Default)
                sw.WriteLine(inOdkud)
                sw.WriteLine(inErrStr)
            End Using
            If GlobalParams.HlaAll Then MsgBox(inErrStr, MsgBoxStyle.Critical, inOdkud)
        Catch ex As Exception
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Zapis_Chyby_do_Souboru")
        End Try
    End Sub
    ''' <summary>
    ''' The document was printed: Tisk.tmp holds NOERRORS.
    ''' </summary>
    Public Sub Pis_PrintOk()
        Pis_Stav(GCestaTemp & "Tisk.tmp", "NOERRORS")
    End Sub
    ''' <summary>
    ''' The job only prints and sends nothing: Answer.tmp holds NOERRORS and ONLYPRINT.
    ''' </summary>
    Public Sub Pis_OnlyPrint()
        Pis_Stav(GCestaTemp & "Answer.tmp", "NOERRORS", "ONLYPRINT")
    End Sub
    Private Sub Pis_Stav(ByVal inCelaCesta As String, ParamArray inRadky As String())
        Try
            Using sw As New StreamWriter(inCelaCesta, False, Encoding.Default)
                For Each r In inRadky
                    sw.WriteLine(r)
                Next
            End Using
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Pis_Stav")
        End Try
    End Sub
#End Region

#Region "Okna"
    ''' <summary>
    ''' Appends one report line "label: value".
    ''' </summary>
    Public Function RtbStr(ByVal inStr As String, ByVal inPopis As String, ByVal inHodnota As Object) As String
        Return inStr & (inPopis & ":").PadRight(30) & Convert.ToString(inHodnota) & vbCrLf
    End Function
    ''' <summary>
    ''' Shows a report in a read-only text window.
    ''' </summary>
    Public Sub ShowFormRtbTest(ByVal inTitulek As String, ByVal inText As String, ByVal inBarva As Color)
        Try
            Using f As New FormRtb(inTitulek)
                f.FormInit()
                f.Rtb.BackColor = inBarva
                f.Rtb.Text = inText
                f.ShowDialog()
            End Using
        Catch ex As Exception
            Logger.Error(ex)
        End Try
    End Sub
    Public Sub ErrFrm(ByVal inText1 As String, ByVal inText2 As String, ByVal inText3 As String, ByVal inTitulek As String, ByVal inTlacitko As String, Optional ByVal inModal As Boolean = True)
        Zprava_Okno(inText1, inText2, inText3, inTitulek, MessageBoxIcon.Error)
    End Sub
    Public Sub MsgFrm(ByVal inText1 As String, ByVal inText2 As String, ByVal inText3 As String, ByVal inTitulek As String, ByVal inTlacitko As String, Optional ByVal inModal As Boolean = True)
        Zprava_Okno(inText1, inText2, inText3, inTitulek, MessageBoxIcon.Information)
    End Sub
    Private Sub Zprava_Okno(ByVal inText1 As String, ByVal inText2 As String, ByVal inText3 As String, ByVal inTitulek As String, ByVal inIkona As MessageBoxIcon)
        Dim radky = {inText1, inText2, inText3}.Where(Function(r) Je_Text(r))
        MessageBox.Show(String.Join(vbCrLf, radky), " " & inTitulek & " ...", MessageBoxButtons.OK, inIkona)
    End Sub
    Public Sub TxtFocus(ByVal inTxt As TextBox)
        inTxt.Focus()
        inTxt.SelectAll()
    End Sub
    Public Sub CmbFocus(ByVal inCmb As ComboBox)
        inCmb.Focus()
        inCmb.SelectAll()
    End Sub
    Public Sub DtpFocus(ByVal inDtp As DateTimePicker)
        inDtp.Focus()
    End Sub
    Private _formCekej As Form
    ''' <summary>
    ''' Small window "please wait" until GFormCekej_Close.
    ''' </summary>
    Public Sub GFormCekej_Show(ByVal inText As String)
        GFormCekej_Close()
        _formCekej = New Form With {.FormBorderStyle = FormBorderStyle.FixedSingle, .ControlBox = False, .ShowInTaskbar = False,
                                    .StartPosition = FormStartPosition.CenterScreen, .Size = New Size(420, 100), .TopMost = True}
        _formCekej.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = inText, .TextAlign = ContentAlignment.MiddleCenter})
        _formCekej.Show()
        _formCekej.Refresh()
    End Sub
    Public Sub GFormCekej_Close()
        If _formCekej IsNot Nothing Then
            _formCekej.Close()
            _formCekej.Dispose()
            _formCekej = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Program version; with inPlna all four parts.
    ''' </summary>
    Public Function Verze(ByVal inPlna As Boolean) As String
        Dim v = Reflection.Assembly.GetExecutingAssembly().GetName().Version
        If inPlna Then Return v.ToString()
        Return v.Major & "." & v.Minor
    End Function
#End Region

#Region "Nastavení (ini)"
    ''' <summary>
    ''' Saved window position by name, else a window of the given size in the screen centre; the
    ''' size is kept within the form's minimum and maximum.
    ''' </summary>
    Public Sub Cti_Poz(ByVal inJmeno As String, ByRef outPoz As ClassDekl.TypPoziceOkna, ByVal inSirka As Integer, ByVal inVyska As Integer, ByVal inMinSize As Size, ByVal inMaxSize As Size)
        Dim ini = Cti_Ini_Soubor()
        Dim klic As String = "POZ." & UCase(inJmeno) & "="
        Dim ulozeno = ini.FirstOrDefault(Function(r) r.StartsWith(klic))
        Dim obr As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim casti() As String = If(ulozeno Is Nothing, {}, ulozeno.Substring(klic.Length).Split(";"c))
        If casti.Length = 4 Then
            outPoz.Left = MyCInt(casti(0)) : outPoz.Top = MyCInt(casti(1))
            outPoz.Width = MyCInt(casti(2)) : outPoz.Height = MyCInt(casti(3))
        Else
            outPoz.Width = inSirka : outPoz.Height = inVyska
            outPoz.Left = obr.Left + Math.Max(0, (obr.Width - inSirka) \ 2)
            outPoz.Top = obr.Top + Math.Max(0, (obr.Height - inVyska) \ 2)
        End If
        outPoz.Width = Math.Max(outPoz.Width, inMinSize.Width)
        outPoz.Height = Math.Max(outPoz.Height, inMinSize.Height)
        If inMaxSize.Width > 0 Then outPoz.Width = Math.Min(outPoz.Width, inMaxSize.Width)
        If inMaxSize.Height > 0 Then outPoz.Height = Math.Min(outPoz.Height, inMaxSize.Height)
    End Sub
    Public Sub Pis_Poz(ByVal inJmeno As String, ByVal inLocation As Point, ByVal inSize As Size)
        Pis_Ini_Hodnotu("POZ." & UCase(inJmeno), inLocation.X & ";" & inLocation.Y & ";" & inSize.Width & ";" & inSize.Height)
    End Sub
    Public Sub Pis_FormBound(ByVal inForm As Form)
        Pis_Poz(inForm.Name, inForm.Location, inForm.Size)
    End Sub
    ''' <summary>
    ''' Saves ClassDekl.GSet into the settings file.
    ''' </summary>
    Public Sub Pis_Ini()
        For Each f In GetType(ClassDekl.TypNastaveni).GetFields()
            Dim v As Object = f.GetValue(ClassDekl.GSet)
            If TypeOf v Is Integer() Then v = String.Join(";", DirectCast(v, Integer()))
            Pis_Ini_Hodnotu("SET." & f.Name, Convert.ToString(v))
        Next
    End Sub
    ''' <summary>
    ''' Reads ClassDekl.GSet from the settings file; the start calls it.
    ''' </summary>
    Public Sub Cti_Ini()
        Dim ini = Cti_Ini_Soubor()
        For Each f In GetType(ClassDekl.TypNastaveni).GetFields()
            Dim r = ini.FirstOrDefault(Function(x) x.StartsWith("SET." & f.Name & "="))
            If r Is Nothing Then Continue For
            Dim v As String = r.Substring(f.Name.Length + 5)
            Try
                If f.FieldType Is GetType(Integer()) Then
                    f.SetValue(ClassDekl.GSet, v.Split(";"c).Select(Function(x) MyCInt(x)).ToArray())
                Else
                    f.SetValue(ClassDekl.GSet, Convert.ChangeType(v, f.FieldType))
                End If
            Catch ex As Exception
                Logger.Error(ex)
            End Try
        Next
    End Sub
    Private Function Cti_Ini_Soubor() As List(Of String)
        If Not File_Exists(GCestaData & GIniSoubor) Then Return New List(Of String)
        Return System.IO.File.ReadAllLines(GCestaData & GIniSoubor, Encoding.Default).ToList()
    End Function
    Private Sub Pis_Ini_Hodnotu(ByVal inKlic As String, ByVal inHodnota As String)
        Try
            Dim ini = Cti_Ini_Soubor()
            ini.RemoveAll(Function(r) r.StartsWith(inKlic & "="))
            ini.Add(inKlic & "=" & inHodnota)
            System.IO.File.WriteAllLines(GCestaData & GIniSoubor, ini, Encoding.Default)
        Catch ex As Exception
            Logger.Error(ex)
        End Try
    End Sub
#End Region

#Region "Tiskárny"
    Public Function MyGetDefaultPrinter() As String
        Try
            Return New PrinterSettings().PrinterName
        Catch ex As Exception
            Logger.Error(ex)
            Return ""
        End Try
    End Function
    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function SetDefaultPrinter(ByVal name As String) As Boolean
    End Function
    ''' <summary>
    ''' Makes the printer the user's default: winspool on Windows; under Mono, which takes the
    ''' default from CUPS, the user's CUPS default (lpoptions -d).
    ''' </summary>
    Public Function MySetDefaultPrinter(ByVal inTiskarna As String) As Boolean
        Try
            If Type.GetType("Mono.Runtime") Is Nothing Then Return SetDefaultPrinter(inTiskarna)
            Dim psi As New ProcessStartInfo("lpoptions", "-d """ & inTiskarna & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using p = Process.Start(psi)
                p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return p.ExitCode = 0
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            Return False
        End Try
    End Function
    Public Function PrinterExists(ByVal inTiskarna As String) As Boolean
        For Each p As String In PrinterSettings.InstalledPrinters
            If String.Equals(p, inTiskarna, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function PrinterIsOnline(ByVal inTiskarna As String) As Boolean
        Return CheckPrinterIsValid(New PrinterSettings With {.PrinterName = inTiskarna})
    End Function
    Public Function CheckPrinterIsValid(ByVal inSettings As PrinterSettings) As Boolean
        Try
            Return inSettings.IsValid
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function CheckPrinterPaperSize(ByVal inSettings As PrinterSettings, ByVal inDruh As PaperKind) As Boolean
        Try
            For Each ps As PaperSize In inSettings.PaperSizes
                If ps.Kind = inDruh Then Return True
            Next
        Catch ex As Exception
            Logger.Error(ex)
        End Try
        Return False
    End Function
#End Region

#Region "Ostatní"
    ''' <summary>
    ''' Certificate from CurrentUser\My by serial number; Nothing and an error answer when missing.
    ''' </summary>
    Public Function FindCertificateBySerialNumber(ByVal inCertSn As String) As X509Certificate2
        Try
            Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            store.Open(OpenFlags.OpenExistingOnly)
            Dim fcollection As X509Certificate2Collection = store.Certificates.Find(X509FindType.FindBySerialNumber, inCertSn, False)
            store.Close()
            Return fcollection(0)
        Catch ex As ArgumentOutOfRangeException
            Zapis_Chyby_do_Answer_TMP("Nebyl nalezen certifikát s příslušným sériovým číslem !", "FindCertificateBySerialNumber")
            Return Nothing
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "FindCertificateBySerialNumber")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Tries the address of the appSetting ConnectionCheck, else www.google.com.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Try
            Dim wreq As WebRequest = WebRequest.Create(New Uri(If(System.Configuration.ConfigurationManager.AppSettings("ConnectionCheck"), "https://www.google.com")))
            wreq.Timeout = 10000
            Using wresp As WebResponse = wreq.GetResponse()
            End Using
            Return True
        Catch ex As WebException When ex.Response IsNot Nothing
            ' Any HTTP answer shows that the connection is there.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetComputerName() As String
        Return Environment.MachineName
    End Function
    ''' <summary>
    ''' Sample header of the DPN and NP submissions, for the sample inputs.
    ''' </summary>
    Public Function Hlavicka_Dpn(ByRef outSuklSn As String, ByRef outIco As String, ByRef outIcpE As String, ByRef outNazOrd As String,
                                 ByRef outPriJmeLek As String, ByRef outVerzeSluzby As String, ByRef outVarSym As String,
                                 ByRef outIdDatSchr As String, ByRef outIcz As String) As Boolean
        outSuklSn = "6D85DC19"
        outIco = "12345678"
        outIcpE = "95222333"
        outNazOrd = "Ordinace Vzorová"
        outPriJmeLek = "MUDr. Jana Vzorová"
        outVerzeSluzby = "1.16.0"
        outVarSym = "1234567890"
        outIdDatSchr = "abc1234"
        outIcz = "95222000"
        Return True
    End Function
#End Region

End Module
End Namespace
