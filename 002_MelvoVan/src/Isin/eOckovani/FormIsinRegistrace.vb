' A Windows Forms dialog that adds a patient to the ISIN vaccination list, removes the patient
' from it, or changes the planned vaccination date. The worker number, Pcz and patient id given to
' the constructor go into every request. Adding and changing the date also send the date picker
' value. Each action disables the buttons and shows a wait cursor, calls the matching ApiVakcinace
' method, and turns the response into True or False; failures appear in an error form, and the
' buttons and cursor are restored in Finally. Registration first runs a feasibility check and
' calls the add API only when that check returns True.
Namespace Isin.eOckovani
Public Class FormIsinRegistrace

#Region "Deklarace"

    'Proměnné
    Private _pri As String
    ''' <summary>
    ''' Together with _pri, this is used only for the two-line patient label built in FormInit;
    ''' neither value is sent to the API.
    ''' </summary>
    Private _jme As String

    ''' <summary>
    ''' Sent as PracovnikNrzpCislo in every request this form builds.
    ''' </summary>
    Private _nrzp As String
    ''' <summary>
    ''' Sent as Pcz in every request this form builds.
    ''' </summary>
    Private _pcz As String
    ''' <summary>
    ''' Sent as PacientId in every request this form builds.
    ''' </summary>
    Private _idPacIsin As String

    ''' <summary>
    ''' Every catch block in this form logs the exception here first, and shows a MsgBox only when
    ''' GlobalParams.HlaAll is set.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#End Region

#Region "Konstruktor"

    ''' <summary>
    ''' Stores the five values as given without any validation, so an empty or Nothing id goes
    ''' straight into the API requests.
    ''' </summary>
    Public Sub New(pri As String, jme As String,
                   nrzp As String, pcz As String,
                   idPacIsin As String)

        ' Toto volání je vyžadováno v rámci Návrháře systému Windows Forms.
        InitializeComponent()

        ' Při volání InitializeComponent() proveďte všechny potřebné inicializace.
        _pri = pri
        _jme = jme

        _nrzp = nrzp
        _pcz = pcz
        _idPacIsin = idPacIsin

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Closing here triggers FormClosed, which saves the window position.
    ''' </summary>
    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses Left and Top from the stored position but always sizes the form to 298 by 300. Capping
    ''' the MaximumSize height at 300 keeps the form from being resized taller than that.
    ''' </summary>
    Private Sub FormIsinPrehledy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim subWidth As Integer = 300
        Dim Parametry As New Common.ClassDekl.TypPoziceOkna
        Dim WidthForm As Integer = 298
        Common.ClassFce.Cti_Poz(Me.Name, Parametry, 250, subWidth, MinimumSize, MaximumSize)
        SetBounds(Parametry.Left, Parametry.Top, WidthForm, subWidth)
        MaximumSize = New Size(MaximumSize.Width, subWidth)
    End Sub

    ''' <summary>
    ''' Public and not called anywhere in this form, so the caller must run it to get the layout,
    ''' title, default date and patient label. The controls are stacked down from Lbl_Pacos at
    ''' (20,15), with each one placed from the previous control's Top plus Height. For example, a
    ''' label 26 px high puts LblDatOckovani at Top 15+26+25 = 66.
    ''' </summary>
    Public Sub FormInit()
        Try
            Lbl_Pacos.Location = New Point(20, 15)
            LblDatOckovani.Location = New Point(Lbl_Pacos.Left, Lbl_Pacos.Top + Lbl_Pacos.Height + 25)
            ' Sits to the right of the date label and 4 px higher, so the picker lines up with the
            ' label text.
            DtpDatOckovani.Location = New Point(Lbl_Pacos.Left + LblDatOckovani.Width + 0, LblDatOckovani.Top - 4)
            ButRegistracePacienta.Location = New Point(Lbl_Pacos.Left, DtpDatOckovani.Top + DtpDatOckovani.Height + 15)
            ButOdebratPacienta.Location = New Point(Lbl_Pacos.Left, ButRegistracePacienta.Top + ButRegistracePacienta.Height + 7)
            ButZmenitDatPlanOcko.Location = New Point(Lbl_Pacos.Left, ButOdebratPacienta.Top + ButOdebratPacienta.Height + 7)
            ' Pinned 14 px from the right edge and 13 px from the bottom of the current
            ' ClientSize, so it depends on the form's size at the moment FormInit runs.
            ButCancel.Location = New Point(Me.ClientSize.Width - ButCancel.Width - 14, Me.ClientSize.Height - ButCancel.Height - 13)

            ' With Cancel as both AcceptButton and CancelButton, pressing Enter or Esc also closes
            ' the dialog.
            Me.AcceptButton = ButCancel
            Me.CancelButton = ButCancel

            Me.Text = "ISIN - registrace pacientů"
            ' Defaults to the current date and time, which is then sent unchanged as
            ' DatumPlanovanehoOckovani.
            DtpDatOckovani.Value = Now

            Lbl_Pacos.Text = _pri & vbNewLine & _jme

        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "FormInit")
        End Try
    End Sub

    ''' <summary>
    ''' Saves Location and Size under Me.Name, the same key the Load handler reads with Cti_Poz, so
    ''' the stored position carries over to the next opening.
    ''' </summary>
    Private Sub FormIsinPrehledy_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            'Zápis do ini - poloha okna
            Common.ClassFce.Pis_Poz(Me.Name, Me.Location, Me.Size)
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "FormIsinPrehledy_FormClosed")
        End Try
    End Sub

    ''' <summary>
    ''' Called from the Finally block of every API wrapper, so the buttons come back on after
    ''' success, failure or an exception.
    ''' </summary>
    Private Sub Button_Enabled()
        Try
            ButRegistracePacienta.Enabled = True
            ButZmenitDatPlanOcko.Enabled = True
            ButOdebratPacienta.Enabled = True

            ButCancel.Enabled = True
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Button_Enabled")
        End Try
    End Sub

    ''' <summary>
    ''' Called before each API request, so the action buttons and Cancel cannot be clicked while the
    ''' call runs.
    ''' </summary>
    Private Sub Button_Disabled()
        Try
            ButRegistracePacienta.Enabled = False
            ButZmenitDatPlanOcko.Enabled = False
            ButOdebratPacienta.Enabled = False

            ButCancel.Enabled = False
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Button_Disabled")
        End Try
    End Sub

#End Region

#Region "Je_Mozne_Pridat_Pacienta_Na_Ockovaci_Seznam"

    ''' <summary>
    ''' Returns True only when PacientValidaceResult is true and CentralniRegistraceResult equals
    ''' OK, ignoring case. Every other outcome returns False. sHlaskou decides whether those
    ''' outcomes show the error form; the exception path ignores it and follows HlaAll.
    ''' </summary>
    Private Function Je_Mozne_Pridat_Pacienta_Na_Ockovaci_Seznam(sHlaskou As Boolean) As Boolean
        Dim ErrMess As String = ""
        Dim WarMess As String = ""
        Dim additionalFormMessage As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            Application.DoEvents()

            Button_Disabled()

            'Volání API ISIN
            Dim request = New Isin.Entity.Vakcinace.JeMoznePridatPacientaNaOckovaciSeznamRequest With {
                .PracovnikNrzpCislo = _nrzp,
                .Pcz = _pcz,
                .PacientId = _idPacIsin
            }
            Dim resp As Isin.Entity.Vakcinace.JeMoznePridatPacientaNaOckovaciSeznamResponse = Isin.Api.ApiVakcinace.JeMoznePridatPacientaNaOckovaciSeznam(request)

            'Zpracování 'resp'
            If IsNothing(resp) Then
                If sHlaskou Then Common.ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "",
                                                        "je možné přidat pacienta na očkovací seznam", "Z&pět", True)
                Return False
            End If
            If Not IsNothing(resp.Errors) Then
                ' Returns on the first entry, so only the first error message is shown. An empty
                ' Errors collection falls through to the result checks.
                For Each er In resp.Errors
                    If sHlaskou Then Common.ClassFce.ErrFrm(er.Message, "", "",
                                                            "je možné přidat pacienta na očkovací seznam", "Z&pět", True)
                    Return False
                Next
            End If

            With resp
                ' A warning that is Nothing or OK in any case becomes empty. IIf and Or evaluate
                ' every operand, so MyStr runs even for Nothing, and ?. keeps ToUpperInvariant
                ' from throwing on Nothing.
                WarMess = IIf(IsNothing(.WarningMessage) Or .WarningMessage?.ToUpperInvariant = "OK", "", Common.ClassFce.MyStr(.WarningMessage, True))
                ErrMess = IIf(IsNothing(.ErrorMessage) Or .ErrorMessage?.ToUpperInvariant = "OK", "", Common.ClassFce.MyStr(.ErrorMessage, True))

                ' If validation fails, the registration result is never checked. If validation
                ' passes, only an OK registration result returns True.
                If Not .PacientValidaceResult Then
                    additionalFormMessage = "Pacient nesplňuje indikačních podmínky k vakcinaci."
                Else
                    If .CentralniRegistraceResult?.ToUpperInvariant = "OK" Then Return True

                    additionalFormMessage = "Pacienta nelze přidat na očkovací seznam."
                End If
            End With

            ' A lone warning is moved into the error slot. For example, WarMess "X" with an empty
            ' ErrMess is shown as error "X" with no warning.
            If Common.ClassFce.Je_Text(WarMess) And Common.ClassFce.Neni_Text(ErrMess) Then
                ErrMess = WarMess
                WarMess = ""
            End If

            If sHlaskou Then Common.ClassFce.ErrFrm(additionalFormMessage, WarMess, ErrMess,
                                                    "je možné přidat pacienta na očkovací seznam", "Z&pět", True)
            Return False

        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Je_Mozne_Pridat_Pacienta_Na_Ockovaci_Seznam")
            Return False
        Finally
            Me.UseWaitCursor = False
            Application.DoEvents()
            Button_Enabled()
            Me.Cursor = Cursors.Default
        End Try
    End Function

#End Region

#Region "Registrace_Pacienta"

    ''' <summary>
    ''' Has no declared return type, so it returns the Boolean as Object. Unlike the check, it
    ''' always shows the error form on failure. The planned date comes from DtpDatOckovani.
    ''' </summary>
    Private Function Pridat_Na_Ockovaci_Seznam()
        Dim ErrMess As String = ""
        Dim additionalFormMessage As String = "Pacienta nelze přidat na očkovací seznam."
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            Application.DoEvents()

            Button_Disabled()

            'Volání API ISIN
            Dim request = New Isin.Entity.Vakcinace.PridatNaOckovaciSeznamRequest With {
                .PracovnikNrzpCislo = _nrzp,
                .Pcz = _pcz,
                .PacientId = _idPacIsin,
                .DatumPlanovanehoOckovani = DtpDatOckovani.Value
            }
            Dim resp As Isin.Entity.Vakcinace.PridatNaOckovaciSeznamResponse = Isin.Api.ApiVakcinace.PridatNaOckovaciSeznam(request)

            'Zpracování 'resp'
            If IsNothing(resp) Then
                Common.ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "",
                                       "přidat pacienta na očkovací seznam", "Z&pět", True)
                Return False
            End If
            If Not IsNothing(resp.Errors) Then
                For Each er In resp.Errors
                    Common.ClassFce.ErrFrm(er.Message, "", "",
                                           "přidat pacienta na očkovací seznam", "Z&pět", True)
                    Return False
                Next
            End If

            With resp
                ' Checked before any ToUpperInvariant call below, which would otherwise throw on
                ' Nothing.
                If IsNothing(.CentralniRegistraceResult) Then
                    Common.ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (CentralniRegistraceResult IsNothing) !", "", "",
                                           "přidat pacienta na očkovací seznam", "Z&pět", True)
                    Return False
                End If

                If .CentralniRegistraceResult.ToUpperInvariant = "OK" Then Return True

                ' The comparisons ignore case, so a code such as jeNaOckovacimSeznamu matches. An
                ' unlisted code leaves ErrMess empty, and the form then shows only the general
                ' message.
                If .CentralniRegistraceResult.ToUpperInvariant = "MaCentralniRezervaci".ToUpperInvariant Then
                    ErrMess = "Pacienti již má centrální rezervaci."
                ElseIf .CentralniRegistraceResult.ToUpperInvariant = "MaCentralniRegistraci".ToUpperInvariant Then
                    ErrMess = "Pacienti již má centrální registraci."
                ElseIf .CentralniRegistraceResult.ToUpperInvariant = "JeNaOckovacimSeznamu".ToUpperInvariant Then
                    ErrMess = "Pacienti je již zapsán na očkovacím seznamu."
                ElseIf .CentralniRegistraceResult.ToUpperInvariant = "PacientNeniMuj".ToUpperInvariant Then
                    ErrMess = "Pacienti náleží jinému lékaři."
                ElseIf .CentralniRegistraceResult.ToUpperInvariant = "UzMaOckovaniJinde".ToUpperInvariant Then
                    ErrMess = "Pacienti již má rezervaci očkování jinde."
                End If
                Common.ClassFce.ErrFrm(additionalFormMessage, "", ErrMess,
                                       "přidat pacienta na očkovací seznam", "Z&pět", True)
                Return False
            End With
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Pridat_Na_Ockovaci_Seznam")
            Return False
        Finally
            Me.UseWaitCursor = False
            Application.DoEvents()
            Button_Enabled()
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Runs in two steps: the check with messages on, then the add. The success message appears
    ''' only when both return True. Each step toggles the cursor and buttons separately, so the
    ''' buttons are briefly enabled again between the two calls.
    ''' </summary>
    Private Sub ButRegistracePacienta_Click(sender As Object, e As EventArgs) Handles ButRegistracePacienta.Click
        Try
            If Je_Mozne_Pridat_Pacienta_Na_Ockovaci_Seznam(sHlaskou:=True) Then
                ' chybaAdd holds the add result, where True means the patient was added.
                Dim chybaAdd As Boolean = Pridat_Na_Ockovaci_Seznam()
                If chybaAdd Then Common.ClassFce.MsgFrm("Pacient byl úspěšně přidán na očkovací seznam.", "", "",
                                                        "přidat pacienta na očkovací seznam", "&OK", True)
            End If

        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "ButRegistracePacienta_Click")
        End Try
    End Sub

#End Region

#Region "Zmenit_Datum_Planovaneho_Ockovani"

    ''' <summary>
    ''' Sends the picker value as the new planned date. Each known failure code gets its own call to
    ''' ErrFrm, with the code's meaning as the detail text.
    ''' </summary>
    Private Function Zmenit_Datum_Planovaneho_Ockovani() As Boolean
        Dim preferHeaderText As String = "změnit datum plánovaného očkování"
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            Application.DoEvents()

            Button_Disabled()

            'Volání API ISIN
            Dim request = New Isin.Entity.Vakcinace.ZmenitDatumPlanovanehoOckovaniRequest With {
                .PracovnikNrzpCislo = _nrzp,
                .Pcz = _pcz,
                .PacientId = _idPacIsin,
                .DatumPlanovanehoOckovani = DtpDatOckovani.Value
            }
            Dim resp = Isin.Api.ApiVakcinace.ZmenitDatumPlanovanehoOckovani(request)

            'Zpracování 'resp'
            If IsNothing(resp) Then
                Common.ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "",
                                       preferHeaderText, "Z&pět", True)
                Return False
            End If
            If Not IsNothing(resp.Errors) Then
                For Each er In resp.Errors
                    Common.ClassFce.ErrFrm(er.Message, "", "",
                                           preferHeaderText, "Z&pět", True)
                    Return False
                Next
            End If

            With resp
                ' Checked before ToUpperInvariant below, which would throw on Nothing.
                If IsNothing(.Vysledek) Then
                    Common.ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Vysledek IsNothing) !", "", "",
                                           preferHeaderText, "Z&pět", True)
                    Return False
                End If

                If .Vysledek.ToUpperInvariant = "OK" Then Return True

                If .Vysledek.ToUpperInvariant = "NeniNaOckovacimSeznamu".ToUpperInvariant Then
                    Common.ClassFce.ErrFrm("Nelze změnit datum plánového očkování.", "", "Pacient není na očkovacím seznamu.",
                                           preferHeaderText, "Z&pět", True)
                    Return False
                ElseIf .Vysledek.ToUpperInvariant = "PacientNeniMuj".ToUpperInvariant Then
                    Common.ClassFce.ErrFrm("Nelze změnit datum plánového očkování.", "", "Pacient náleží jinému lékaři.",
                                           preferHeaderText, "Z&pět", True)
                    Return False
                End If
            End With

            ' Any Vysledek other than OK or the two known codes shows the general message with an
            ' empty detail and returns False.
            Common.ClassFce.ErrFrm("Nelze změnit datum plánového očkování.", "", "",
                                   preferHeaderText, "Z&pět", True)
            Return False
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Zmenit_Datum_Planovaneho_Ockovani")
            Return False
        Finally
            Me.UseWaitCursor = False
            Application.DoEvents()
            Button_Enabled()
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' The success message is shown only when the date change returned True. Every failure has
    ''' already been reported inside Zmenit_Datum_Planovaneho_Ockovani.
    ''' </summary>
    Private Sub ButZmenitDatPlanOcko_Click(sender As Object, e As EventArgs) Handles ButZmenitDatPlanOcko.Click
        Try
            If Zmenit_Datum_Planovaneho_Ockovani() Then
                Common.ClassFce.MsgFrm("Datum plánovaného očkování bylo úspěšně změněno.", "", "",
                                       "změnit datum plánovaného očkování", "&OK", True)
            End If

        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "ButZmenitDatPlanOcko_Click")
        End Try
    End Sub

#End Region

#Region "Odebrat_Pacienta_Z_Ockovaciho_Seznamu"

    ''' <summary>
    ''' Sends no date, only the worker, Pcz and patient id. Like the add function it has no declared
    ''' return type and returns the Boolean as Object.
    ''' </summary>
    Private Function Odebrat_Pacienta_Z_Ockovaciho_Seznamu()
        Dim ErrMess As String = ""
        Dim additionalFormMessage As String = "Pacienta nelze odebrat z očkovacího seznamu."
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            Application.DoEvents()

            Button_Disabled()

            'Volání API ISIN
            Dim request = New Isin.Entity.Vakcinace.OdebratPacientaZOckovacihoSeznamuRequest With {
                .PracovnikNrzpCislo = _nrzp,
                .Pcz = _pcz,
                .PacientId = _idPacIsin
            }
            Dim resp = Isin.Api.ApiVakcinace.OdebratPacientaZOckovacihoSeznamu(request)

            'Zpracování 'resp'
            If IsNothing(resp) Then
                Common.ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "",
                                       "odebrání pacienta z očkovacího seznamu", "Z&pět", True)
                Return False
            End If
            If Not IsNothing(resp.Errors) Then
                For Each er In resp.Errors
                    Common.ClassFce.ErrFrm(er.Message, "", "",
                                           "odebrání pacienta z očkovacího seznamu", "Z&pět", True)
                    Return False
                Next
            End If

            With resp
                If IsNothing(.Vysledek) Then
                    Common.ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Vysledek IsNothing) !", "", "",
                                           "odebrání pacienta z očkovacího seznamu", "Z&pět", True)
                    Return False
                End If

                If .Vysledek.ToUpperInvariant = "OK" Then Return True

                ' The two known codes fill the detail text. Any other code leaves it empty, and
                ' the general message is shown alone.
                If .Vysledek.ToUpperInvariant = "NeniNaOckovacimSeznamu".ToUpperInvariant Then
                    ErrMess = "Pacienti není na očkovacím seznamu."
                ElseIf .Vysledek.ToUpperInvariant = "PacientNeniMuj".ToUpperInvariant Then
                    ErrMess = "Pacienti náleží jinému lékaři."
                End If
                Common.ClassFce.ErrFrm(additionalFormMessage, "", ErrMess,
                                       "odebrání pacienta z očkovacího seznamu", "Z&pět", True)
                Return False
            End With
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Odebrat_Pacienta_Z_Ockovaciho_Seznamu")
            Return False
        Finally
            Me.UseWaitCursor = False
            Application.DoEvents()
            Button_Enabled()
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' chybaDelete is True on success, and only then does the success message appear.
    ''' </summary>
    Private Sub ButOdebratPacienta_Click(sender As Object, e As EventArgs) Handles ButOdebratPacienta.Click
        Try
            Dim chybaDelete As Boolean = Odebrat_Pacienta_Z_Ockovaciho_Seznamu()

            If chybaDelete = True Then Common.ClassFce.MsgFrm("Pacient byl úspěšně odebrán z očkovacího seznamu.", "", "",
                                                              "odebrání pacienta z očkovacího seznamu", "&OK", True)
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "ButOdebratPacienta_Click")
        End Try
    End Sub

#End Region

End Class
End Namespace
