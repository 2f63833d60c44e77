' Lets the user pick one certificate from the current user's personal store and records the choice
' in a temp file. The caller must run FormInit before showing the form. FormInit deletes any
' earlier EP_SerNum.sn, then either runs the native cryptui dialog or fills the list box with
' CertItem entries. Those entries come from FillCertSnList or, in qualified mode, from serial
' numbers in AllQCertsYes.txt. Confirming a choice by button, Enter or double-click writes it
' through Zapis_Cerifikatu_TMP, and the caller reads that file. The shared _issuerNameTest and the
' GlobalParamsUniq flags decide which certificates pass and which labels appear.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports NLog
Imports MelvoVan.Common

Namespace eRecept
Public Class FormSelCert

    Private Shared ReadOnly Logger As Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Stays True until the first SelectedIndexChanged, which FormInit causes by setting
    ''' SelectedIndex to 0, so that automatic change does not make CmdVyber the default button.
    ''' </summary>
    Private _poprve As Boolean = True
    ''' <summary>
    ''' Shared so the shared FillCertSnList can read it; each new form overwrites it for every later
    ''' call.
    ''' </summary>
    Private Shared _issuerNameTest As String
    ''' <summary>
    ''' Optional file in the temp folder with one serial number per line; in qualified mode its
    ''' lines replace the filtered serial list.
    ''' </summary>
    Const CFileAllQCertsYes As String = "AllQCertsYes.txt"

    Public Sub New(ByVal issuerNameTest As String)
        InitializeComponent()
        _issuerNameTest = issuerNameTest
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the selected certificate to the temp file and closes; if the write fails the form
    ''' stays open so the user can retry or cancel.
    ''' </summary>
    Private Sub CmdVyber_Click(sender As Object, e As EventArgs) Handles CmdVyber.Click
        ' Guards against an empty list or no selection, in which case nothing is written and the
        ' form stays open.
        If List.Items.Count <= 0 Then Return
        Dim selCertItem As CertItem = CType(List.SelectedItem, CertItem)
        If IsNothing(selCertItem) Then Return
        Dim certificate As X509Certificate2 = selCertItem.GetCertificate()

        Try
            Zapis_Cerifikatu_TMP(certificate)
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, 16, "CmdVyber_Click")
            Exit Sub
        End Try

        Me.Close()
    End Sub

    Private Sub List_DoubleClick(sender As Object, e As EventArgs) Handles List.DoubleClick
        CmdVyber_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Overwrites EP_SerNum.sn in the system default encoding with five lines: serial number,
    ''' shortened subject, shortened issuer, then NotBefore and NotAfter as day.month.year with
    ''' two-digit day and month.
    ''' </summary>
    Public Shared Sub Zapis_Cerifikatu_TMP(inCertificate As X509Certificate2)
        Using fStr As StreamWriter = New StreamWriter(ClassDekl.GCestaTemp & "EP_SerNum.sn", False, Encoding.Default)
            Call fStr.WriteLine(inCertificate.SerialNumber.ToString)
            Call fStr.WriteLine(Dej_SubjectName(inCertificate.SubjectName.Name.ToString))
            Call fStr.WriteLine(Dej_SubjectName(inCertificate.IssuerName.Name.ToString))
            Call fStr.WriteLine(inCertificate.NotBefore.ToString("dd.MM.yyyy"))
            Call fStr.WriteLine(inCertificate.NotAfter.ToString("dd.MM.yyyy"))
            Call fStr.Close()
        End Using
    End Sub

#Region " opt DLL imports "
    ''' <summary>
    ''' Native certificate picker; it returns a certificate context pointer, or zero when the user
    ''' cancels, and that pointer must be released with CertFreeCertificateContext.
    ''' </summary>
    <DllImport("cryptui.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function CryptUIDlgSelectCertificateFromStore(ByVal hCertStore As IntPtr, ByVal hwnd As IntPtr,
     ByVal pwszTitle As String, ByVal pwszDisplayString As String, ByVal dwDontUseColumn As Integer, ByVal dwFlags As Integer, ByVal pvReserved As IntPtr) _
     As IntPtr
    End Function

    <DllImport("crypt32.dll", SetLastError:=True)> _
     Private Shared Function CertFreeCertificateContext(ByVal pCertContext As IntPtr) As Boolean
    End Function
#End Region
    ''' <summary>
    ''' Old-style selection: opens the default store read-only, shows the native picker without an
    ''' owner window, and wraps the returned context; returns Nothing on cancel or on any exception
    ''' after logging and a message box.
    ''' </summary>
    Private Shared Function DoSelectCertificate() As X509Certificate2
        Dim store As New X509Store
        Dim certificate As X509Certificate2
        Dim ptr As IntPtr

        Try
            store.Open(OpenFlags.ReadOnly)

            ptr = CryptUIDlgSelectCertificateFromStore(store.StoreHandle, IntPtr.Zero, "Osobní úložiště certifikátů", "Vyberte vhodný certifikát:", 0, 0, IntPtr.Zero)
            If ptr <> IntPtr.Zero Then
                certificate = New X509Certificate2(ptr)
                certificate.Verify()

                Return certificate
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Logger.Error(ex)
            MsgBox(ex.Message)
            Return Nothing
        Finally
            store.Close()
            ' ptr is still IntPtr.Zero when Open or the dialog throws or the user cancels, so only
            ' a real context is freed, and that happens after the managed certificate has been
            ' built from it.
            If ptr <> IntPtr.Zero Then CertFreeCertificateContext(ptr)
        End Try
    End Function

    ''' <summary>
    ''' Gathers serial numbers of unexpired certificates whose issuer contains _issuerNameTest,
    ''' compared by upper-casing both sides, and then applies the mode's extra rule. Results come
    ''' back through the ByRef count and array, and the array grows by one slot per match. The array
    ''' is not cleared first, so callers pass Nothing and get Nothing back when nothing matches. The
    ''' mode flags are tested in order SelCrt, SelEetCrt, SelPubCrt and the first True one wins;
    ''' with none set nothing is collected.
    ''' </summary>
    Public Shared Sub FillCertSnList(collection As X509Certificate2Collection,
                               ByRef myCollectionCount As Integer,
                               ByRef certSnList As String())
        Try
            myCollectionCount = 0
            If Not IsNothing(collection) Then
                For Each cert In collection
                    ' Qualified mode also rejects issuers containing INTERMEDIATE or COMMERCIAL.
                    If GlobalParamsUniq.SelCrt Then
                        If InStr(cert.IssuerName.Name.ToUpperInvariant, _issuerNameTest.ToUpperInvariant, CompareMethod.Binary) > 0 And
                           InStr(cert.IssuerName.Name.ToUpperInvariant, ("intermediate").ToUpperInvariant, CompareMethod.Binary) <= 0 And
                           InStr(cert.IssuerName.Name.ToUpperInvariant, ("COMMERCIAL").ToUpperInvariant, CompareMethod.Binary) <= 0 Then
                            ' Expiry is checked against local Now; certificates not yet valid are
                            ' not filtered out here.
                            If cert.NotAfter < Now() Then Continue For
                            myCollectionCount = myCollectionCount + 1
                            ReDim Preserve certSnList(0 To myCollectionCount - 1)
                            certSnList(myCollectionCount - 1) = cert.SerialNumber.ToString
                        End If
                    ElseIf GlobalParamsUniq.SelEetCrt Then
                        If InStr(cert.IssuerName.Name.ToUpperInvariant, _issuerNameTest.ToUpperInvariant, CompareMethod.Binary) > 0 And
                           InStr(cert.IssuerName.Name.ToUpperInvariant, ("intermediate").ToUpperInvariant, CompareMethod.Binary) <= 0 Then
                            If cert.NotAfter < Now() Then Continue For
                            myCollectionCount = myCollectionCount + 1
                            ReDim Preserve certSnList(0 To myCollectionCount - 1)
                            certSnList(myCollectionCount - 1) = cert.SerialNumber.ToString
                        End If
                    ElseIf GlobalParamsUniq.SelPubCrt Then
                        ' And binds tighter than Or, so a certificate passes when its issuer
                        ' matches the test text without INTERMEDIATE, or when the issuer contains
                        ' COMMERCIAL at all. For example, an issuer with COMMERCIAL but without
                        ' the test text still passes.
                        If InStr(cert.IssuerName.Name.ToUpperInvariant, _issuerNameTest.ToUpperInvariant, CompareMethod.Binary) > 0 And
                               InStr(cert.IssuerName.Name.ToUpperInvariant, ("intermediate").ToUpperInvariant, CompareMethod.Binary) <= 0 Or
                           InStr(cert.IssuerName.Name.ToUpperInvariant, ("COMMERCIAL").ToUpperInvariant, CompareMethod.Binary) > 0 Then
                            If cert.NotAfter < Now() Then Continue For
                            myCollectionCount = myCollectionCount + 1
                            ReDim Preserve certSnList(0 To myCollectionCount - 1)
                            certSnList(myCollectionCount - 1) = cert.SerialNumber.ToString
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            Logger.Error(ex)
            ' On an error the count and array keep the matches gathered before the failure.
            ClassFce.ErrFrm("FillCertSnList", ex.Message, "Volejte firmu Contoso Systems, s.r.o., tel: 555 010 101,  555 010 102,  555 010 103", "FillCertSnList", "Z&pět", True)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Linear, case-insensitive search for an exact serial match. File entries are compared as
    ''' read, so a line with extra spaces never matches. A Nothing array throws inside the Try and
    ''' yields False.
    ''' </summary>
    Private Shared Function CertSn_InList(ByRef inCertSnList As String(), testCertSn As String) As Boolean
        Dim cnt As Integer = 0

        Try

            For cnt = 0 To inCertSnList.Count - 1
                If inCertSnList(cnt).ToUpperInvariant = testCertSn.ToUpperInvariant Then Return True
            Next
            Return False

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, 16, "CertSn_InList")
            Return False
        End Try
    End Function

    Private Sub List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List.SelectedIndexChanged
        ' After the first automatic change, a real selection change in a list of two or more items
        ' makes Enter confirm the choice.
        If Not _poprve And List.Items.Count > 1 Then AcceptButton = CmdVyber
        _poprve = False
    End Sub

    Private Sub FormSelCert_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim A As Integer
        ' Centres the three header labels as one row. With client width 600 and label widths 150,
        ' 100 and 110, A = (600 - 360) / 2 = 120. The Double result is rounded on assignment to
        ' Integer.
        A = (ClientSize.Width - (LblOsobniUloziste.Width + LblJakyCert.Width + LblCertifikatu.Width)) / 2
        LblOsobniUloziste.Location = New Point(A, 10)
        LblJakyCert.Location = New Point(LblOsobniUloziste.Left + LblOsobniUloziste.Width, LblOsobniUloziste.Top)
        LblCertifikatu.Location = New Point(LblJakyCert.Left + LblJakyCert.Width, LblOsobniUloziste.Top)
        ' Centres the hint label horizontally, 25 pixels below the header row.
        Me.Lbl2.SetBounds((Me.ClientSize.Width - Lbl2.Width) / 2, Me.LblOsobniUloziste.Top + 25, Me.Lbl2.Width, Me.Lbl2.Height)
    End Sub

    Private Sub FormSelCert_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Reapplies the layout once FormInit has changed label texts and the form height.
        FormSelCert_Resize(sender, e)
        Application.DoEvents()
        ' With a single entry there is nothing to choose, so Enter confirms it at once.
        If List.Items.Count = 1 Then AcceptButton = CmdVyber
    End Sub

    Private Sub FormSelCert_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Prepares the form and returns True only when the list holds at least one certificate and the
    ''' form should be shown. Cancel, the old dialog path, errors and no matches all return False.
    ''' </summary>
    Public Function FormInit() As Boolean

        ' Header text, colour, hint and caption depend on the mode; with no mode flag the designer
        ' texts remain.
        If GlobalParamsUniq.SelCrt Then
            LblJakyCert.Text = ("kvalifikovaných").ToUpperInvariant
            LblJakyCert.ForeColor = System.Drawing.Color.Crimson
            Lbl2.Text = "(vyberte pozorně kvalifikovaný certifikát, kterým budete podepisovat eRecepty)"
            Me.Text = "výběr kvalifikovaného certifikátu ..."
        ElseIf GlobalParamsUniq.SelEetCrt Then
            LblJakyCert.Text = ("EET").ToUpperInvariant
            Lbl2.Text = "(vyberte pozorně EET certifikát pro odesílání tržeb)"
            Me.Text = "výběr EET certifikátu ..."
        ElseIf GlobalParamsUniq.SelPubCrt Then
            LblJakyCert.Text = ("komerčních").ToUpperInvariant
            LblJakyCert.ForeColor = System.Drawing.Color.Green
            Lbl2.Text = "(vyberte pozorně komerční certifikát pro využívání B2B služeb)"
            Me.Text = "výběr komerčního certifikátu ..."
        End If

        List.Location = New Point(16, 72)
        ' The list starts 27 pixels under the hint label and leaves 110 pixels of height for the
        ' header and the buttons.
        List.SetBounds(8, Lbl2.Top + 27, ClientSize.Width - 16, ClientSize.Height - 110)
        CmdCancel.Location = New Point(ClientSize.Width - CmdCancel.Width - 14, ClientSize.Height - CmdCancel.Height - 13)
        CmdVyber.Location = New Point(CmdCancel.Left - CmdVyber.Width - 16, CmdCancel.Top)
        ' Cleared so Enter cannot confirm until SelectedIndexChanged or Shown sets it.
        AcceptButton = Nothing

        Try
            ' Removing the previous result first means a cancelled selection leaves no file behind
            ' for the caller to misread.
            If ClassFce.File_Kill(ClassDekl.GCestaTemp & "EP_SerNum.sn") = False Then
                ClassFce.ErrFrm("Nepodařilo se vymazat soubor:", ClassDekl.GCestaTemp & "EP_SerNum.sn", "Volejte firmu Contoso Systems, s.r.o., tel: 555 010 101,  555 010 102,  555 010 103", "file kill", "Z&pět", True)
                Return False
            End If

            ' pokud uživatel preferuje staré řešení výběru certifikátu
            If GlobalParams.TvcOld = True Then
                ' The old path always returns False, so the form is never shown; a chosen
                ' certificate reaches the caller only through the temp file.
                Try
                    Dim sel As X509Certificate2 = DoSelectCertificate()
                    If Not IsNothing(sel) Then Zapis_Cerifikatu_TMP(sel)
                    Return False
                Catch ex As Exception
                    Logger.Error(ex)
                    ClassFce.ErrFrm("Chyba při výběru certifikátu - starý způsob.", ex.Message, "Volejte firmu Contoso Systems, s.r.o., tel: 555 010 101,  555 010 102,  555 010 103", "výběr cerifikátu", "Z&pět", True)
                    Return False
                End Try
            End If

            Dim x509Store As X509Store = Nothing
            Try
                Dim myCertSnList As String() = Nothing
                Dim myCollectionCount As Integer = 0
                Dim linCount As Integer = 0
                Dim setAllQCertsYes As Boolean = False
                x509Store = New X509Store(StoreName.My, StoreLocation.CurrentUser)
                ' OpenExistingOnly makes Open fail instead of creating a missing store; the
                ' failure is handled by the Catch below.
                x509Store.Open(OpenFlags.OpenExistingOnly)
                Dim collection As X509Certificate2Collection = x509Store.Certificates
                If Not IsNothing(collection) Then Call FillCertSnList(collection, myCollectionCount, myCertSnList)

                If GlobalParamsUniq.SelCrt Then
                    ' File lines are written from index 0 and the array is resized to the line
                    ' count, so they replace the filtered serials. An empty file leaves
                    ' setAllQCertsYes True with linCount 0.
                    If ClassFce.File_Exists(ClassDekl.GCestaTemp & CFileAllQCertsYes) Then
                        setAllQCertsYes = True
                        linCount = 0
                        Using reader As StreamReader = New StreamReader(ClassDekl.GCestaTemp & CFileAllQCertsYes, Encoding.Default)
                            ' Peek returns -1 at end of stream, so each line is read once.
                            While reader.Peek >= 0
                                If reader.Peek < 0 Then Exit While
                                linCount = linCount + 1
                                ReDim Preserve myCertSnList(0 To linCount - 1)
                                myCertSnList(linCount - 1) = reader.ReadLine
                            End While
                        End Using
                    End If
                End If
                ' In file mode the line count replaces the filtered count; an empty file forces
                ' zero, and FormInit then returns False.
                If setAllQCertsYes And (linCount > 0) Then
                    myCollectionCount = linCount
                ElseIf setAllQCertsYes And (linCount = 0) Then
                    myCollectionCount = 0
                End If

                If myCollectionCount > 0 Then
                    Me.List.Items.Clear()
                    ' The list is rebuilt from the store by serial number. In file mode this
                    ' admits any listed certificate regardless of issuer or expiry.
                    For Each cert In collection

                        If CertSn_InList(myCertSnList, cert.SerialNumber.ToString) Then

                            Me.List.Items.Add(New CertItem(cert))
                        End If

                    Next
                    x509Store.Close()
                    If Me.List.Items.Count > 0 Then

                        ' Height follows the entry count: 1 to 5 gives 280, 6 to 8 gives 310, more
                        ' gives 350. For example, 7 entries give 310.
                        Select Case List.Items.Count
                            Case 1 To 5    '1, 2, 3, 4, 5
                                Me.Height = 280
                            Case 6 To 8    '6, 7, 8
                                Me.Height = 310
                            Case Else
                                Me.Height = 350
                        End Select
                        ' Setting the index raises SelectedIndexChanged once, which only clears
                        ' _poprve.
                        Me.List.SelectedIndex = 0
                    Else
                        ' Only qualified mode offers a fallback when no listed serial is
                        ' installed.
                        If Not GlobalParamsUniq.SelCrt Then
                            Return False
                        Else
                            ' The fallback applies only when the file had lines but none matched;
                            ' answering No returns False.
                            If setAllQCertsYes And (linCount > 0) Then
                                If MessageBox.Show("Pro výběr certifikátu byl použit soubor:  'AllQCertsYes.txt'," & vbCrLf &
                                                    "který však obsahuje sériová čísla certifikátů," & vbCrLf &
                                                   "které  NEjsou  nainstalovány ve Vašem počítači." & vbCrLf & vbCrLf &
                                                   "Přejete si vybrat ze seznamu všech nainstalovaných certifikátů ?",
                                    "  Výběr cerifikátu ...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                                    Return False
                                Else
                                    Me.List.Items.Clear()
                                    Dim crt As X509Certificate2
                                    For Each crt In collection
                                        ' Same issuer and expiry rule as the qualified branch of
                                        ' FillCertSnList, applied directly to the store.
                                        If InStr(crt.IssuerName.Name.ToUpper, _issuerNameTest.ToUpperInvariant, CompareMethod.Binary) > 0 And
                                            InStr(crt.IssuerName.Name.ToUpper, UCase("intermediate"), CompareMethod.Binary) <= 0 And
                                            InStr(crt.IssuerName.Name.ToUpper, UCase("COMMERCIAL"), CompareMethod.Binary) <= 0 Then
                                            If crt.NotAfter < Now() Then Continue For
                                            Me.List.Items.Add(New CertItem(crt))
                                        End If
                                    Next

                                    If Me.List.Items.Count <= 0 Then Return False

                                    Select Case List.Items.Count
                                        Case 1 To 5    '1, 2, 3, 4, 5
                                            Me.Height = 280
                                        Case 6 To 8    '6, 7, 8
                                            Me.Height = 310
                                        Case Else
                                            Me.Height = 350
                                    End Select

                                    Me.List.SelectedIndex = 0
                                End If
                            Else
                                Return False
                            End If
                        End If
                    End If

                    Return True
                Else
                    ' Nothing matched, or the file was empty, so the form is not shown and the
                    ' list is left untouched.
                    Return False
                End If


            Catch ex As Exception
                Logger.Error(ex)
                ClassFce.ErrFrm("Chyba při výběru certifikátu - nový způsob.", ex.Message, "Volejte firmu Contoso Systems, s.r.o., tel: 555 010 101,  555 010 102,  555 010 103", "výběr cerifikátu", "Z&pět", True)
                Return False
            Finally
                If x509Store IsNot Nothing Then x509Store.Close()
            End Try

        Catch ex As Exception
            Logger.Error(ex)
            ClassFce.ErrFrm("Chyba při výběru certifikátu !", ex.Message, "Volejte firmu Contoso Systems, s.r.o., tel: 555 010 101,  555 010 102,  555 010 103", "výběr cerifikátu", "Z&pět", True)
            Return False
        Finally
            ' Runs on every return path, including the early returns above.
            Me.Cursor = Cursors.Default
        End Try

    End Function

    Private Shared Sub FormSelCert_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Shortens a distinguished name for display and for the temp file. It keeps the text after the
    ''' first CN=, cuts it at the first OU=, O= or DC=, preferring the forms with a leading comma
    ''' and space so the separator goes too. It then trims, drops one trailing hyphen and limits the
    ''' result to 50 characters. For example, "CN=Test User, OU=Dept, O=Org, C=CZ" becomes "Test
    ''' User". Other attributes such as ", C=CZ" are not cut.
    ''' </summary>
    Public Shared Function Dej_SubjectName(inSubjectName As String) As String
        Dim myFileText As String
        Dim myFileTextNew = ""

        Try
            myFileText = inSubjectName
            myFileTextNew = myFileText
            If InStr(1, myFileTextNew, "CN=", CompareMethod.Text) > 0 Then
                ' The CN= position is found in an upper-cased copy of the same length, so the
                ' index is valid for the original text.
                myFileTextNew = Mid(inSubjectName, InStr(1, inSubjectName.ToUpperInvariant, "CN=") + 3)
            End If

            If InStr(1, myFileTextNew, ", OU=", CompareMethod.Text) > 0 Then
                myFileTextNew = Mid(myFileTextNew, 1, InStr(1, myFileTextNew, ", OU=", CompareMethod.Text) - 1)
            ElseIf InStr(1, myFileTextNew, "OU=", CompareMethod.Text) > 0 Then
                myFileTextNew = Mid(myFileTextNew, 1, InStr(1, myFileTextNew, "OU=", CompareMethod.Text) - 1)
            End If

            If InStr(1, myFileTextNew, ", O=", CompareMethod.Text) > 0 Then
                myFileTextNew = Mid(myFileTextNew, 1, InStr(1, myFileTextNew, ", O=", CompareMethod.Text) - 1)
            ElseIf InStr(1, myFileTextNew, "O=", CompareMethod.Text) > 0 Then
                myFileTextNew = Mid(myFileTextNew, 1, InStr(1, myFileTextNew, "O=", CompareMethod.Text) - 1)
            End If

            If InStr(1, myFileTextNew, ", DC=", CompareMethod.Text) > 0 Then
                myFileTextNew = Mid(myFileTextNew, 1, InStr(1, myFileTextNew, ", DC=", CompareMethod.Text) - 1)
            ElseIf InStr(1, myFileTextNew, "DC=", CompareMethod.Text) > 0 Then
                myFileTextNew = Mid(myFileTextNew, 1, InStr(1, myFileTextNew, "DC=", CompareMethod.Text) - 1)
            End If

            myFileTextNew = RTrim(myFileTextNew)
            If myFileTextNew.Length > 0 Then
                ' Starting the search at the last character matches only when the text ends with a
                ' hyphen, which is then removed.
                If InStr(myFileTextNew.Length, myFileTextNew, "-", CompareMethod.Text) > 0 Then
                    myFileTextNew = Mid(myFileTextNew, 1, InStr(myFileTextNew.Length, myFileTextNew, "-", CompareMethod.Text) - 1)
                End If
            End If

            myFileTextNew = Mid(RTrim(myFileTextNew), 1, 50)

            Return myFileTextNew
        Catch ex As Exception
            Logger.Error(ex)
            ' On any error the raw name is returned, limited to 50 characters.
            Return Mid(inSubjectName, 1, 50)
        End Try
    End Function

    ''' <summary>
    ''' List entry that the ListBox displays through ToString. It holds its own certificate built
    ''' from the raw bytes, so it still works after the store closes. That copy has no private key
    ''' association; only its public fields are written to the file.
    ''' </summary>
    Private Class CertItem
        Private certificate As X509Certificate2

        Public Sub New(x509Certificate2 As X509Certificate2)
            certificate = New X509Certificate2(x509Certificate2.RawData)
        End Sub

        Public Overrides Function ToString() As String
            ' Display line: subject, issuer, expiry date as day.month.year without leading zeros,
            ' then the serial number in upper case.
            Return Dej_SubjectName(certificate.SubjectName.Name) & " - " & Dej_SubjectName(certificate.IssuerName.Name) &
                   " - platnost do: " & certificate.NotAfter.ToString("d.M.yyyy") & " - SN: " & certificate.SerialNumber.ToUpper()
        End Function

        Public Function GetCertificate() As X509Certificate2
            Return certificate
        End Function
    End Class
End Class
End Namespace
