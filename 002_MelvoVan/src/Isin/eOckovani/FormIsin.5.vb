' Drives the patient part of the ISIN form: it switches the main buttons on or off from the form
' flags _ztotoznen and _cizinec, validates the patient card fields, and calls ApiPacienti to
' update contact details, look a patient up by ID or by name and insurance number, and create a
' foreign patient. Creating a foreigner runs in a fixed order: disable every button, validate with
' the foreigner rules, call the API, show a message, load the patient's vaccinations and call
' Zobraz_PanelOcko. The buttons are then re-enabled by Button_Enabled(True). Exceptions are logged
' through NLog and shown in a MsgBox only when GlobalParams.HlaAll is set.
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.Isin.Api
Imports MelvoVan.Isin.Common
Imports MelvoVan.Isin.Entity
Imports MelvoVan.Isin.Entity.Pacienti

Namespace Isin.eOckovani
Partial Public Class FormIsin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the button state from the form flags, so it must be called again after _ztotoznen,
    ''' _cizinec or the card fields change. For example, after Vytvor_Pacienta_Cizince succeeds with
    ''' _ztotoznen still False, ButZalozeniCizince is on, ButRegistrace is off, and ButOckovani is
    ''' on because of the _cizinec override at the end.
    ''' </summary>
    Private Sub Button_Enabled(Optional testCizinec As Boolean = False)
        Try

            'Zpřístupnění tlačítek vždy mimo tlačítka
            ButPrehledy.Enabled = True
            ButVyhledaniPacienta.Enabled = True
            ButCancelMain.Enabled = True
            ' A matched patient and a new foreigner exclude each other here. Only one of
            ' ButZalozeniCizince and the ButRegistrace/ButOckovani pair is enabled at a time.
            If _ztotoznen Then
                ButZalozeniCizince.Enabled = False
                ButRegistrace.Enabled = True
                ButOckovani.Enabled = True
            Else
                ButZalozeniCizince.Enabled = True
                ButRegistrace.Enabled = False
                ButOckovani.Enabled = False
            End If

            ' Runs the validation silently (sHlaskou False), so no dialog or focus change happens
            ' while buttons are refreshed. The same testCizinec flag is passed on, so the save
            ' button follows the foreigner rules when called with True. The _cizinec check comes
            ' after the If/Else, so it can turn ButOckovani back on after the Else branch disabled
            ' it.
            If Kontrola_Udaju_Pacienta(False, testCizinec) = False Then
                ButUlozitKU.Enabled = False
            Else
                ButUlozitKU.Enabled = True
            End If

            'Zpřístupnění tlačítka po ztotožnění nebo založení cizince
            If _cizinec Then ButOckovani.Enabled = True

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Button_Enabled")
        End Try

    End Sub

    ''' <summary>
    ''' Turns off all seven main buttons so nothing can be clicked during a long API call. Nothing
    ''' here turns them back on; the caller must call Button_Enabled, as the Finally in
    ''' Zalozeni_Cizince does.
    ''' </summary>
    Private Sub Button_Disabled()
        Try

            'Znepřístupnění všech tlačítek
            ButPrehledy.Enabled = False
            ButZalozeniCizince.Enabled = False
            ButVyhledaniPacienta.Enabled = False
            ButUlozitKU.Enabled = False
            ButRegistrace.Enabled = False
            ButOckovani.Enabled = False
            ButCancelMain.Enabled = False
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Button_Disabled")
        End Try

    End Sub

    ''' <summary>
    ''' Checks the card fields in a fixed order and returns False at the first failure, so only one
    ''' problem is reported per call. With sHlaskou True it shows ErrFrm and moves focus to the
    ''' failing control; with False it only returns the result. testCizince switches the rule set:
    ''' the ISIN ID and email are required only for a non-foreigner, and the birth date and
    ''' citizenship are checked only for a foreigner.
    ''' </summary>
    Private Function Kontrola_Udaju_Pacienta(sHlaskou As Boolean, Optional testCizince As Boolean = False) As Boolean
        Try

            'Kontrola vyplnění povinných polí na kartě pacienta

            If testCizince = False Then
                ' Only the length is compared. "12345" fails, and any 10-character text passes
                ' this step.
                If Txt_IdPacIsin.Text.Length <> 10 Then
                    If sHlaskou Then
                        ErrFrm("Schází nebo chybně zapsané ID pacienta (10 číslic), opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                        TxtFocus(Txt_IdPacIsin)
                    End If
                    Return False
                End If
            End If

            If Je_Text(Txt_Rc.Text) = False Then
                If sHlaskou Then
                    ErrFrm("Schází nebo chybně zapsané číslo pojištěnce, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                    TxtFocus(Txt_Rc)
                End If
                Return False
            End If

            If testCizince Then
                ' The birth date is checked only when creating a foreigner, because
                ' Vytvor_Pacienta_Cizince converts this text to a date.
                If Platne_Datum(Dtp_DatumNarozeni.Text, False, "01.01.1900") = False Then
                    If sHlaskou Then
                        ErrFrm("Schází nebo chybně zapsané datum narození cizince, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                        DtpFocus(Dtp_DatumNarozeni)
                    End If
                    Return False
                End If
            End If

            If Je_Text(Txt_Jme.Text) = False Then
                If sHlaskou Then
                    ErrFrm("Schází jméno pojištěnce, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                    TxtFocus(Txt_Jme)
                End If
                Return False
            End If

            If Je_Text(Txt_Pri.Text) = False Then
                If sHlaskou Then
                    ErrFrm("Schází příjmení pojištěnce, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                    TxtFocus(Txt_Pri)
                End If
                Return False
            End If

            ' The insurer code is optional, but if it is filled in it must be exactly 3 characters
            ' long.
            If Je_Text(Txt_Poj.Text) Then
                If Txt_Poj.Text.Length <> 3 Then
                    If sHlaskou Then
                        ErrFrm("Chybně zadaná pojišťovna (3 číslice), opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                        TxtFocus(Txt_Poj)
                    End If
                    Return False
                End If
            End If

            ' Together with the next check, this requires place and PSČ to be both filled or both
            ' empty. For example, place "Brno" with an empty PSČ fails here, and an empty place
            ' with PSČ "60200" fails at the next check.
            If Je_Text(Txt_Mis.Text) And Neni_Text(Cmb_Psc.Text) Then
                If sHlaskou Then
                    ErrFrm("Zadáváte-li místo bydliště pacienta, musíte zadat i PSČ, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                    CmbFocus(Cmb_Psc)
                End If
                Return False
            End If

            If Neni_Text(Txt_Mis.Text) And Je_Text(Cmb_Psc.Text) Then
                If sHlaskou Then
                    ErrFrm("Zadáváte-li PSČ místa bydliště, musíte zadat i místo bydliště, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                    TxtFocus(Txt_Mis)
                End If
                Return False
            End If

            ' Only the length is checked: "602 00" has 6 characters and fails, "60200" passes.
            If Je_Text(Cmb_Psc.Text) Then
                If Cmb_Psc.Text.Length <> 5 Then
                    If sHlaskou Then
                        ErrFrm("Chybně zadané PSČ místa bydliště pacienta (5 číslic), opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                        CmbFocus(Cmb_Psc)
                    End If
                    Return False
                End If
            End If

            If testCizince = False Then
                If Platny_Email(Txt_Email.Text, True, True) = False Then
                    If sHlaskou Then
                        ErrFrm("Schází nebo chybně zadaný Email pacienta, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                        TxtFocus(Txt_Email)
                    End If
                    Return False
                End If
            End If

            If testCizince Then
                ' A foreigner must have a citizenship selected, and it must not be the "CZ" value
                ' checked below.
                If Cmb_ZemObcan.SelectedValue = "" Then
                    If sHlaskou Then
                        ErrFrm("Schází země občanství cizince, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                        CmbFocus(Cmb_ZemObcan)
                    End If
                    Return False
                End If

                If Cmb_ZemObcan.SelectedValue = "CZ" Then
                    If sHlaskou Then
                        ErrFrm("U cizince nemůže být země občanství Česko, opravte !", "", "", "kontrola kontaktních údajů pacienta", "Z&pět", True)
                        CmbFocus(Cmb_ZemObcan)
                    End If
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Kontrola_Udaju_Pacienta")
            ' An unexpected exception counts as failed validation, so Button_Enabled leaves
            ' ButUlozitKU disabled.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sends the card's contact details for the patient in Txt_IdPacIsin to ISIN. Optional fields
    ''' are set on the request only when their box has text, so empty boxes leave those properties
    ''' unset. Id and both notification flags are always sent. Returns True only for a non-null
    ''' response with no errors.
    ''' </summary>
    Private Function Aktualizuj_Kontaktni_Udaje_Pacienta() As Boolean
        Try

            'Vytvoření operace pro aktualizaci kontaktních údajů
            Dim requestModel = New AktualizujKontaktniUdajePacientaRequest

            'Nastavení parametrů operace
            With requestModel
                .Pracovnik = New Pracovnik2
                .Pracovnik.NrzpCislo = Txt_Nrzp.Text
                ' The workplace code is always "000" here, whatever is on the form.
                .Pracovnik.Pcz = "000"
                .Id = MyStr(Txt_IdPacIsin.Text, True)
                If Je_Text(Txt_Poj.Text) Then .ZdravotniPojistovnaKod = MyStr(Txt_Poj.Text, True)
                If Je_Text(Txt_TelM.Text) Then .KontaktniMobilniTelefon = MyStr(Txt_TelM.Text, True)
                If Je_Text(Txt_Email.Text) Then .KontaktniEmail = MyStr(Txt_Email.Text, True)
                If Je_Text(Txt_TelP.Text) Then .KontaktniPevnaLinka = MyStr(Txt_TelP.Text, True)
                If Je_Text(Txt_Mis.Text) Then .PobytMesto = MyStr(Txt_Mis.Text, True)
                If Je_Text(Cmb_Psc.Text) Then .PobytPsc = MyStr(Cmb_Psc.Text, True)
                .NotifikovatEmail = Chk_NotifikovatEmail.Checked
                .NotifikovatSms = Chk_NotifikovatSms.Checked
                If Je_Text(Txt_Pozn.Text) Then .Poznamka = MyStr(Txt_Pozn.Text, True)
            End With
            Dim response As AktualizujKontaktniUdajePacientaResponse = ApiPacienti.AktualizujKontaktniUdajePacienta(requestModel)

            'Ošetření výsledků operace
            If IsNothing(response) Then
                ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "aktualizace kontaktních údajů pacienta", "Z&pět", True)
                Return False
            Else
                If Not IsNothing(response.Errors) Then
                    ' The loop returns on its first element, so only the first error message is
                    ' shown. An Errors collection that exists but is empty lets the update count
                    ' as successful.
                    For Each errorIter As ResponseError In response.Errors
                        ErrFrm(errorIter.Message, "", "", "aktualizace kontaktních údajů pacienta", "Z&pět", True)
                        Return False
                    Next
                End If
            End If

            'Konec pokud bylo OK
            Return True

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Aktualizuj_Kontaktni_Udaje_Pacienta")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Shared and silent: it reads no controls and shows no ErrFrm. It returns Nothing when the
    ''' response is null or Errors has any element, so callers cannot tell "not found" from an API
    ''' error. Only an exception is logged.
    ''' </summary>
    Private Shared Function Vyhledat_Pacienta_Dle_ID1(nrzp As String,
                                                      idPacIsin As String) As PacientResponseV1
        Try

            'Vytvoření operace pro vyhledání pacienta
            Dim requestModel As New VyhledatPacientaDleIdRequest1
            requestModel.Id = idPacIsin
            requestModel.PracovnikNrzpCislo = nrzp
            requestModel.Pcz = "000"
            Dim response As PacientResponseV1 = ApiPacienti.VyhledatPacientaDleId1(requestModel)

            'Ošetření výsledků operace
            If IsNothing(response) Then
                Return Nothing
            Else
                If Not IsNothing(response.Errors) Then
                    ' Returning inside the loop means any element makes the result Nothing, while
                    ' an empty collection falls through to Return response.
                    For Each errorIter As ResponseError In response.Errors
                        Return Nothing
                    Next
                End If
            End If

            'Konec pokud bylo OK
            Return response

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Vyhledat_Pacienta_Dle_ID1")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the response only when all of these hold: it is non-null, it has no error elements,
    ''' Vysledek equals "PacientNalezen" and Pacient is set. Every other case returns Nothing
    ''' without a message.
    ''' </summary>
    Private Shared Function Vyhledat_Pacienta_Dle_JmenoPrijmeniRc(nrzp As String,
                                                                  pcz As String,
                                                                  rc As String,
                                                                  jme As String,
                                                                  pri As String) As VyhledaniPacientaResponse1
        Dim diag As String = Nothing

        Try

            'Vytvoření operace pro vyhledání pacienta
            Dim requestModel As New VyhledatPacientaDleJmenoPrijmeniRcRequest1
            With requestModel
                .RodneCislo = rc
                .Jmeno = jme
                .Prijmeni = pri
                .PracovnikNrzpCislo = nrzp
                .Pcz = pcz
            End With
            Dim response As VyhledaniPacientaResponse1 = ApiPacienti.VyhledatPacientaDleJmenoPrijmeniRc1(requestModel)

            'Ošetření výsledků operace
            If IsNothing(response) Then Return Nothing

            If Not IsNothing(response.Errors) Then
                For Each errorIter As ResponseError In response.Errors
                    Return Nothing
                Next
            End If

            If IsNothing(response.Vysledek) Then Return Nothing
            ' The comparison ignores case by upper-casing both sides, so "pacientnalezen" also
            ' counts as found.
            If response.Vysledek.ToUpper <> "PacientNalezen".ToUpper Then Return Nothing
            ' VysledekZprava is shown only when GlobalParams.HlaAll is set; otherwise it is
            ' dropped.
            If Not IsNothing(response.VysledekZprava) Then
                If GlobalParams.HlaAll Then MsgBox(response.VysledekZprava)
            End If

            If IsNothing(response.Pacient) Then Return Nothing

            'Konec pokud bylo OK
            Return response

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Vyhledat_Pacienta_Dle_JmenoPrijmeniRc")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Creates a foreign patient in ISIN from the card and writes the result back to the form.
    ''' Unlike the contact update, every field is sent, including empty ones, after passing through
    ''' MyStr. The method expects Kontrola_Udaju_Pacienta(True, True) to have passed first.
    ''' </summary>
    Private Function Vytvor_Pacienta_Cizince() As Boolean
        Try

            'Vytvoření operace pro vytvoření pacienta cizince
            Dim requestModel = New VytvorPacientaCizinceRequest1

            'Nastavení parametrů operace
            With requestModel
                .Pracovnik = New Pracovnik2
                .Pracovnik.NrzpCislo = Txt_Nrzp.Text
                .Pracovnik.Pcz = "000"
                .Jmeno = MyStr(Txt_Jme.Text, True)
                .Prijmeni = MyStr(Txt_Pri.Text, True)
                ' Convert.ToDateTime parses the text with the current culture. Text it cannot
                ' parse throws, which the Catch turns into False.
                .DatumNarozeni = Convert.ToDateTime(Dtp_DatumNarozeni.Text)
                .CisloPojistence = MyStr(Txt_Rc.Text, True)
                .ZemeObcanstviKod = Cmb_ZemObcan.SelectedValue
                .ZdravotniPojistovnaKod = MyStr(Txt_Poj.Text, True)
                .KontaktniMobilniTelefon = MyStr(Txt_TelM.Text, True)
                .KontaktniEmail = MyStr(Txt_Email.Text, True)
                .KontaktniPevnaLinka = MyStr(Txt_TelP.Text, True)
                .PobytMesto = MyStr(Txt_Mis.Text, True)
                .PobytPsc = MyStr(Cmb_Psc.Text, True)
                .NotifikovatEmail = Chk_NotifikovatEmail.Checked
                .NotifikovatSms = Chk_NotifikovatSms.Checked
                .Poznamka = MyStr(Txt_Pozn.Text, True)
            End With
            ' Only the first error is shown. On any failure _cizinec and Txt_IdPacIsin stay
            ' unchanged.
            Dim response As VytvorPacientaCizinceResponse1 = ApiPacienti.VytvorPacientaCizince1(requestModel)

            'Ošetření výsledků operace
            If IsNothing(response) Then
                ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "vytvoření cizince", "Z&pět", True)
                Return False
            Else
                If Not IsNothing(response.Errors) Then
                    For Each errorIter As ResponseError In response.Errors
                        ErrFrm(errorIter.Message, "", "", "vytvoření cizince", "Z&pět", True)
                        Return False
                    Next
                End If
            End If

            'Zobrazení výsledků z webové služby
            With response
                ' Puts the new ISIN ID on the card for the later steps. The birth date is
                ' rewritten in dd.MM.yyyy form as returned by ISIN.
                Txt_IdPacIsin.Text = MyStr(.Id, True)
                Dtp_DatumNarozeni.Text = .DatumNarozeni.ToString("dd.MM.yyyy")
                ' Setting _cizinec is what makes Button_Enabled turn ButOckovani on afterwards.
                _cizinec = True
            End With

            'Konec pokud bylo OK
            Return True

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Vytvor_Pacienta_Cizince")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Runs the whole create-foreigner flow. Each Exit Sub inside the Try still runs the Finally,
    ''' so the wait cursor is always cleared and the buttons are always re-enabled, whichever step
    ''' stops the flow.
    ''' </summary>
    Private Sub Zalozeni_Cizince()
        Try

            'Obrazovka odezvy
            Cursor = Cursors.WaitCursor
            UseWaitCursor = True
            ' Lets the form repaint with the wait cursor before the blocking validation and API
            ' calls.
            Application.DoEvents()

            'Zálohování a znepřístupnění všech tlačítek
            Button_Disabled()

            'Počáteční kontroly údajů pacienta
            If Kontrola_Udaju_Pacienta(True, True) = False Then Exit Sub

            'Vytvoření pacienta cizince
            If Vytvor_Pacienta_Cizince() = False Then Exit Sub

            ' The confirmation appears once the foreigner exists in ISIN. If loading the
            ' vaccinations then fails, the patient stays created and _cizinec stays True.
            MsgFrm("Cizinec byl úspěšně založen, pokračujte v odesílání očkování do systému ISIN.", "", "", "vytvoření cizince", "&OK", True)

            'Načtení dosavadních očkování pacienta
            Dim vysledekNacteniOck As Boolean = Nacist_Vakcinace_Pacienta()
            ' Zobraz_PanelOcko is reached only when Nacist_Vakcinace_Pacienta returns True.
            If vysledekNacteniOck = False Then Exit Sub

            'Zobrazení dosavadních očkování pacienta + registrace očkování
            Zobraz_PanelOcko()

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Zalozeni_Cizince")
        Finally
            'Aktivace všech tlačítek
            Button_Enabled(True)

            'Obrazovka odezvy
            UseWaitCursor = False
            ' Processes pending messages so the cursor change takes effect before control returns
            ' to the form.
            Application.DoEvents()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the click to Zalozeni_Cizince, which catches its own exceptions, so this Catch only
    ''' handles failures outside that call.
    ''' </summary>
    Private Sub ButZalozeniCizince_Click(sender As Object, e As EventArgs) Handles ButZalozeniCizince.Click
        Try

            'Událost po kliknutí na "ButZalozeniCizince"
            Zalozeni_Cizince()

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ButZalozeniCizince_Click")
        End Try
    End Sub

End Class
End Namespace
