' Identifies a patient in the ISIN register and manages that patient's vaccinations from this
' form, calling lookup and API helpers and writing their results into the form's controls. Patient
' search first tries the typed ISIN patient id. If that fails, it searches by insurance number,
' first name and surname, and the _ztotoznen flag carries the outcome into the Finally block,
' which picks the message shown and whether contact details may be saved. Vaccination actions
' (status change, new dose, dose correction) read the selected items of Cmb_IdVakcinace and
' Cmb_IdDavky, call the service, and mostly reload the patient's vaccinations so the combos match
' the server state. Each button handler only wraps its worker in a Try/Catch that logs the
' exception and shows its text when GlobalParams.HlaAll is set.
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel.Security
Imports System.Web.Configuration
Imports AxAcroPDFLib
Imports OnBarcode.Barcode
Imports PdfFileWriter
Imports RestSharp
Imports MelvoVan.Common
Imports MelvoVan.Isin.Entity
Imports MelvoVan.Isin.Entity.Pacienti
Imports MelvoVan.Isin.Entity.SpravaCiselniku
Imports MelvoVan.Isin.Entity.Vakcinace
Imports MelvoVan.Isin.Enums.TokenEnum
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Isin.Api
Imports MelvoVan.Isin.ClassPdf

Namespace Isin.eOckovani
    Partial Public Class FormIsin
        Inherits System.Windows.Forms.Form

#Region "Ztotoznění pacienta pro ockování"

        ''' <summary>
        ''' Fills the patient fields from ISIN and sets _ztotoznen when a record is accepted. Each
        ''' branch that succeeds leaves through Exit Sub, so the reporting in Finally runs in every
        ''' case.
        ''' </summary>
        Private Sub Vyhledani_Pacienta()
            Try
                Me.Cursor = Cursors.WaitCursor
                Me.UseWaitCursor = True
                ' Lets the wait cursor repaint before the blocking service calls that follow.
                Application.DoEvents()

                ' Buttons stay disabled for the whole search; Button_Enabled in Finally restores
                ' them even after Exit Sub or an exception.
                Button_Disabled()

                If ClassFce.Je_Text(MyStr(Txt_IdPacIsin.Text)) Then
                    ' Lookup by the typed ISIN patient id; a Nothing result sends control to the
                    ' Else branch below.
                    Dim response As PacientResponseV1 = Vyhledat_Pacienta_Dle_ID1(MyStr(Txt_Nrzp.Text), MyStr(Txt_IdPacIsin.Text))
                    If Not IsNothing(response) Then
                        With response
                            ' The record found by id is accepted only if its insurance number
                            ' equals the typed one. Otherwise the form is left untouched and the
                            ' name search below is tried.
                            If MyStr(Txt_Rc.Text) = MyStr(.CisloPojistence) Then
                                Txt_Jme.Text = MyStr(.Jmeno)
                                Txt_Pri.Text = MyStr(.Prijmeni)
                                Txt_Poj.Text = MyStr(.ZdravotniPojistovnaKod)
                                Txt_Mis.Text = MyStr(.PobytMesto)
                                Cmb_Psc.Text = MyStr(.PobytPsc)
                                Txt_TelM.Text = MyStr(.KontaktniMobilniTelefon)
                                Txt_TelP.Text = MyStr(.KontaktniPevnaLinka)
                                Txt_Email.Text = MyStr(.KontaktniEmail)
                                Txt_Pozn.Text = MyStr(.Poznamka)
                                Chk_NotifikovatEmail.Checked = .NotifikovatEmail
                                Chk_NotifikovatSms.Checked = .NotifikovatSms

                                ' Exit Sub here still runs Finally, which reads this flag to
                                ' choose the message and the save-button state.
                                _ztotoznen = True
                                Exit Sub
                            End If

                            ' Runs only after an id match whose insurance number differed, so
                            ' Txt_Jme and Txt_Pri still hold the user's typed values. Example: id
                            ' typed, but ISIN returns another insurance number; the search then
                            ' uses the typed number, name and surname, and if it succeeds
                            ' Txt_IdPacIsin is overwritten with the returned Id.
                            Dim vyhledaniPacienta As VyhledaniPacientaResponse1 = Vyhledat_Pacienta_Dle_JmenoPrijmeniRc(MyStr(Txt_Nrzp.Text), MyStr(Txt_Pcz.Text), MyStr(Txt_Rc.Text), MyStr(Txt_Jme.Text), MyStr(Txt_Pri.Text))
                            If Not IsNothing(vyhledaniPacienta) Then
                                With vyhledaniPacienta
                                    If Not IsNothing(vyhledaniPacienta.Pacient) Then
                                        With vyhledaniPacienta.Pacient
                                            ' Replaces whatever id was typed with the one ISIN
                                            ' matched by name and insurance number.
                                            Txt_IdPacIsin.Text = MyStr(.Id)
                                            Txt_Jme.Text = MyStr(.Jmeno)
                                            Txt_Pri.Text = MyStr(.Prijmeni)
                                            Txt_Poj.Text = MyStr(.ZdravotniPojistovnaKod)
                                            Txt_Mis.Text = MyStr(.PobytMesto)
                                            Cmb_Psc.Text = MyStr(.PobytPsc)
                                            Txt_TelM.Text = MyStr(.KontaktniMobilniTelefon)
                                            Txt_TelP.Text = MyStr(.KontaktniPevnaLinka)
                                            Txt_Email.Text = MyStr(.KontaktniEmail)
                                            Txt_Pozn.Text = MyStr(.Poznamka)
                                            Chk_NotifikovatEmail.Checked = .NotifikovatEmail
                                            Chk_NotifikovatSms.Checked = .NotifikovatSms

                                            _ztotoznen = True
                                            Exit Sub
                                        End With
                                    End If
                                End With
                            End If
                        End With
                    Else ' v ISINu se nenachází
                        ' The typed id was not found, so the same name and insurance-number search
                        ' is the only remaining route to identify the patient.
                        Dim vyhledaniPacienta As VyhledaniPacientaResponse1 = Vyhledat_Pacienta_Dle_JmenoPrijmeniRc(MyStr(Txt_Nrzp.Text), MyStr(Txt_Pcz.Text), MyStr(Txt_Rc.Text), MyStr(Txt_Jme.Text), MyStr(Txt_Pri.Text))
                        If Not IsNothing(vyhledaniPacienta) Then
                            With vyhledaniPacienta
                                If Not IsNothing(vyhledaniPacienta.Pacient) Then
                                    With vyhledaniPacienta.Pacient
                                        Txt_IdPacIsin.Text = MyStr(.Id)
                                        Txt_Jme.Text = MyStr(.Jmeno)
                                        Txt_Pri.Text = MyStr(.Prijmeni)
                                        Txt_Poj.Text = MyStr(.ZdravotniPojistovnaKod)
                                        Txt_Mis.Text = MyStr(.PobytMesto)
                                        Cmb_Psc.Text = MyStr(.PobytPsc)
                                        Txt_TelM.Text = MyStr(.KontaktniMobilniTelefon)
                                        Txt_TelP.Text = MyStr(.KontaktniPevnaLinka)
                                        Txt_Email.Text = MyStr(.KontaktniEmail)
                                        Txt_Pozn.Text = MyStr(.Poznamka)
                                        Chk_NotifikovatEmail.Checked = .NotifikovatEmail
                                        Chk_NotifikovatSms.Checked = .NotifikovatSms

                                        _ztotoznen = True
                                        Exit Sub
                                    End With
                                End If
                            End With
                        End If
                    End If
                Else
                    ' No id typed: identification relies entirely on the insurance number, first
                    ' name and surname entered on the form.
                    Dim vyhledaniPacienta As VyhledaniPacientaResponse1 = Vyhledat_Pacienta_Dle_JmenoPrijmeniRc(MyStr(Txt_Nrzp.Text), MyStr(Txt_Pcz.Text), MyStr(Txt_Rc.Text), MyStr(Txt_Jme.Text), MyStr(Txt_Pri.Text))
                    If Not IsNothing(vyhledaniPacienta) Then
                        With vyhledaniPacienta
                            If Not IsNothing(vyhledaniPacienta.Pacient) Then
                                With vyhledaniPacienta.Pacient
                                    Txt_IdPacIsin.Text = MyStr(.Id)
                                    Txt_Jme.Text = MyStr(.Jmeno)
                                    Txt_Pri.Text = MyStr(.Prijmeni)
                                    Txt_Poj.Text = MyStr(.ZdravotniPojistovnaKod)
                                    Txt_Mis.Text = MyStr(.PobytMesto)
                                    Cmb_Psc.Text = MyStr(.PobytPsc)
                                    Txt_TelM.Text = MyStr(.KontaktniMobilniTelefon)
                                    Txt_TelP.Text = MyStr(.KontaktniPevnaLinka)
                                    Txt_Email.Text = MyStr(.KontaktniEmail)
                                    Txt_Pozn.Text = MyStr(.Poznamka)
                                    Chk_NotifikovatEmail.Checked = .NotifikovatEmail
                                    Chk_NotifikovatSms.Checked = .NotifikovatSms

                                    _ztotoznen = True
                                    Exit Sub
                                End With
                            End If
                        End With
                    End If
                End If
            Catch ex As Exception

                ' An exception does not change _ztotoznen, so Finally still reports based on
                ' whatever state the flag was in.
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vyhledani_Pacienta")
            Finally
                Me.UseWaitCursor = False
                Application.DoEvents()
                Me.Cursor = Cursors.Default

                ' Not identified: the dialog points the user toward creating a foreign national
                ' and rechecking the entered data.
                If Not _ztotoznen Then
                    ClassFce.MsgFrm("Pacient nebyl nalezen v registru obyvatel. Jestliže se jedná o cizince, proveďte nejprve založení cizince.", "V případě zakládání cizince, vyberte správně státní občanství.", "Doporučujeme pozorně překontrolovat číslo pojištěnce, jméno a příjmení.", "Ztotožnění pacienta", "&OK")
                Else
                    ' Even after a match, the success message and the contact-save button depend
                    ' on Kontrola_Udaju_Pacienta(True) accepting the filled fields.
                    If Kontrola_Udaju_Pacienta(True) Then
                        ClassFce.MsgFrm("Pacient byl nalezen v registru, proveďte uložení kontaktních údajů.", "", "Doporučujeme pozorně překontrolovat číslo pojištěnce, jméno a příjmení.", "Ztotožnění pacienta", "&OK")
                        ButUlozitKU.Enabled = True
                    End If
                End If

                ' Called after the dialogs so the buttons are re-enabled only once the user has
                ' dismissed them.
                Button_Enabled()
            End Try
        End Sub

        ''' <summary>
        ''' Thin wrapper; Vyhledani_Pacienta handles its own errors, so this Catch only sees
        ''' exceptions raised outside its Try.
        ''' </summary>
        Private Sub ButVyhledaniPacienta_Click(sender As Object, e As EventArgs) Handles ButVyhledaniPacienta.Click
            Try
                Vyhledani_Pacienta()
            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButVyhledaniPacienta_Click")
            End Try
        End Sub

        ''' <summary>
        ''' Saves contact details only if validation and the update both pass; the success dialog
        ''' appears only after both succeed.
        ''' </summary>
        Private Sub Ulozit_Kontaktni_Udaje()
            Dim uloženoKontaktniUdaje As Boolean = False

            Try
                Me.Cursor = Cursors.WaitCursor
                Me.UseWaitCursor = True
                Application.DoEvents()

                Button_Disabled()
                ' Exit Sub inside Try still reaches Finally, so the buttons and cursor are
                ' restored on a failed check.
                If Not Kontrola_Udaju_Pacienta(True) Then
                    Exit Sub
                End If

                ' Aktualizuj_Kontaktni_Udaje_Pacienta returns False on failure, which ends the
                ' save without the success dialog.
                If Not Aktualizuj_Kontaktni_Udaje_Pacienta() Then
                    Exit Sub
                End If

                uloženoKontaktniUdaje = True

                ClassFce.MsgFrm("Kontaktní údaje byly úspěšně uloženy.", "", "", "Uložení kontaktních údajů", "&OK")
            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Ulozit_Kontaktni_Udaje")
            Finally
                Button_Enabled()
                Me.UseWaitCursor = False
                Application.DoEvents()
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        Private Sub ButUlozitKU_Click(sender As Object, e As EventArgs) Handles ButUlozitKU.Click
            Try
                Ulozit_Kontaktni_Udaje()
            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButUlozitKU_Click")
            End Try
        End Sub

        Private Sub ButRegistrace_Click(sender As Object, e As EventArgs) Handles ButRegistrace.Click
            Try
                ' Passes surname, first name, NRZP, PCZ and ISIN patient id in that order; the
                ' registration form gets the values as currently shown on this form.
                Dim frm As New FormIsinRegistrace(
                ClassFce.MyStr(Txt_Pri.Text),
                ClassFce.MyStr(Txt_Jme.Text),
                ClassFce.MyStr(Txt_Nrzp.Text),
                ClassFce.MyStr(Txt_Pcz.Text),
                ClassFce.MyStr(Txt_IdPacIsin.Text))
                ' FormInit is called before ShowDialog so the dialog is prepared before it
                ' appears.
                frm.FormInit()
                frm.ShowDialog()
                ' A form shown with ShowDialog is not disposed when closed, so it is released
                ' explicitly here.
                frm.Dispose()
            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButRegistrace_Click")
            End Try

        End Sub


#End Region

#Region "Očkování a vakcinace"

        ''' <summary>
        ''' Opens the vaccination panel only when the patient's vaccinations load successfully; on
        ''' failure the panel stays hidden.
        ''' </summary>
        Private Sub Ockovani()
            Try
                Me.Cursor = Cursors.WaitCursor
                Me.UseWaitCursor = True
                Application.DoEvents()

                Button_Disabled()

                If Nacist_Vakcinace_Pacienta() Then
                    Zobraz_PanelOcko()
                Else
                    Exit Sub
                End If

            Catch ex As Exception

                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Ockovani")
            Finally
                Button_Enabled()
                Me.UseWaitCursor = False
                Application.DoEvents()
                Me.Cursor = Cursors.Default

            End Try
        End Sub

        Private Sub ButOckovani_Click(sender As Object, e As EventArgs) Handles ButOckovani.Click
            Try
                Ockovani()

            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButOckovani_Click")
            End Try
        End Sub

        ''' <summary>
        ''' Sends a new status for the vaccination selected in Cmb_IdVakcinace and returns True only
        ''' if the service accepted it and the reload then succeeded. Returns False with no call
        ''' when the combo is empty or nothing is selected.
        ''' </summary>
        Private Function Zmenit_Stav_Vakcinace(inStavVakcinace As String) As Boolean
            Dim response As ZmenStavVakcinaceResponse
            Dim request As ZmenStavVakcinaceRequest

            Try

                Me.Cursor = Cursors.WaitCursor
                Me.UseWaitCursor = True
                Application.DoEvents()

                If Cmb_IdVakcinace.Items.Count > 0 Then
                    If Not Cmb_IdVakcinace.SelectedIndex < 0 Then
                        request = New ZmenStavVakcinaceRequest
                        With request
                            .PracovnikNrzpCislo = Txt_Nrzp.Text
                            .Pcz = Txt_Pcz.Text
                            ' The combo's SelectedValue is the vaccination id the service expects.
                            .Id = CType(Cmb_IdVakcinace.SelectedValue, String)
                            .StavVakcinace = inStavVakcinace
                        End With

                        response = ApiVakcinace.ZmenStavVakcinace(request)

                        ' A Nothing response is reported as an error and treated as failure.
                        If IsNothing(response) Then
                            ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "změna stavu vakcinace", "Z&pět")
                            Return False
                        Else
                            If Not IsNothing(response.Errors) Then
                                ' Only the first error is shown, because the loop returns on its
                                ' first pass. A non-null but empty Errors list lets processing
                                ' continue as success.
                                For Each er In response.Errors
                                    ClassFce.ErrFrm(er.Message, "", "", "změna stavu vakcinace", "Z&pět")
                                    Return False
                                Next
                            End If

                            With response
                                Dim stav As String = .Stav
                            End With
                            ' Reloads the vaccinations so the combo reflects the new status. Exit
                            ' Function returns the Boolean default, False.
                            If Nacist_Vakcinace_Pacienta() Then
                                Return True
                            Else
                                Exit Function
                            End If
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Zmenit_Stav_Vakcinace")

                Return False
            Finally
                ' Finally runs after every Return above, so the cursor is always restored.
                Me.UseWaitCursor = False
                Application.DoEvents()
                Me.Cursor = Cursors.Default

            End Try
        End Function

        Private Sub ButUkoncitVakcinaci_Click(sender As Object, e As EventArgs) Handles ButUkoncitVakcinaci.Click

            Try

                ' "Ukoncene" is the status value that Test_Ukonceni_Vakcinace compares against in
                ' upper case.
                If Zmenit_Stav_Vakcinace("Ukoncene") Then
                    ClassFce.MsgFrm("Vakcinace byla úspěšně ukončena.", "", "", "ukončení vakcinace", "&OK")
                Else
                    Exit Sub
                End If

            Catch ex As Exception

                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButUkoncitVakcinaci_Click")
            End Try

        End Sub

        Private Sub ButZrusitVakcinaci_Click(sender As Object, e As EventArgs) Handles ButZrusitVakcinaci.Click

            Try

                ' "Zruseno" is the status sent to cancel the selected vaccination.
                If Zmenit_Stav_Vakcinace("Zruseno") Then
                    ClassFce.MsgFrm("Vakcinace byla úspěšně zrušena.", "", "", "zrušení vakcinace", "&OK")
                Else
                    Exit Sub
                End If

            Catch ex As Exception

                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButUkoncitVakcinaci_Click")
            End Try

        End Sub


        ''' <summary>
        ''' Switches the panel into new-dose mode: the dose combo is locked and cleared, and only
        ''' the save-dose and correct-vaccination actions stay visible. The buttons are then laid
        ''' out right to left from ButCancelOcko.
        ''' </summary>
        Private Sub Vytvorit_Novou_Davku()

            Try
                Cmb_IdDavky.Enabled = False
                ' Clearing the selection keeps a previously chosen dose from appearing to be
                ' edited while a new one is entered.
                Cmb_IdDavky.SelectedIndex = -1

                ButUkoncitVakcinaci.Visible = False
                ButVytvoritNovouDavku.Visible = False
                ButOpravitDavku.Visible = False
                ButVytvoritVakcinaci.Visible = False
                ButUlozitNovouDavku.Visible = True
                ButOpravitVakcinaci.Visible = True

                ' Each button sits 8 px left of its neighbour on the same row. Example:
                ' ButCancelOcko.Left 600 and a 100 px save button give Left 492; a 120 px correct
                ' button then gets 364.
                ButUlozitNovouDavku.Location = New Point(ButCancelOcko.Left - ButUlozitNovouDavku.Width - 8, ButCancelOcko.Top)
                ButOpravitVakcinaci.Location = New Point(ButUlozitNovouDavku.Left - ButOpravitVakcinaci.Width - 8, ButCancelOcko.Top)

                ' DirectCast passes Nothing through, so an empty selection just skips the layout
                ' below.
                Dim vakcinacePacienta As VakcinacePacienta = DirectCast(Cmb_IdVakcinace.SelectedItem, VakcinacePacienta)

                If Not IsNothing(vakcinacePacienta) Then
                    ' The certificate button is offered only when the vaccination already has at
                    ' least one dose. The cancel button is shifted left of it, or placed directly
                    ' after the correct button when it is hidden.
                    If vakcinacePacienta.Davky.Count > 0 Then
                        ButCertifikat.Visible = True
                        ButCertifikat.Location = New Point(ButOpravitVakcinaci.Left - ButCertifikat.Width - 8, ButCancelOcko.Top)
                        ButZrusitVakcinaci.Location = New Point(ButCertifikat.Left - ButZrusitVakcinaci.Width - 8, ButCancelOcko.Top)
                    Else
                        ButCertifikat.Visible = False
                        ButZrusitVakcinaci.Location = New Point(ButOpravitVakcinaci.Left - ButZrusitVakcinaci.Width - 8, ButCancelOcko.Top)
                    End If
                End If

                ' Focus moves to the vaccine substance combo, the first field of a new dose.
                ClassFce.CmbFocus(Cmb_OckovaciLatka)

            Catch ex As Exception

                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vytvorit_Novou_Davku")
            End Try

        End Sub

        Private Sub ButVytvoritNovouDavku_Click(sender As Object, e As EventArgs) Handles ButVytvoritNovouDavku.Click
            Try
                Vytvorit_Novou_Davku()
            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButVytvoritNovouDavku_Click")
            End Try
        End Sub

        ''' <summary>
        ''' Reports whether the vaccination with the given id has status UKONCENE in ISIN; a Nothing
        ''' response or any error gives False.
        ''' </summary>
        Private Function Test_Ukonceni_Vakcinace(idVakcinace As String) As Boolean

            Try

                Dim request As New NacistVakcinaciDleIdRequest
                With request
                    .PracovnikNrzpCislo = ClassFce.MyStr(Txt_Nrzp.Text)
                    .Pcz = ClassFce.MyStr(Txt_Pcz.Text)
                    .Id = idVakcinace
                End With

                Dim response As NacistVakcinaciDleIdResponse = ApiVakcinace.NacistVakcinaciDleId(request)

                If IsNothing(response) Then
                    Return False
                Else
                    If Not IsNothing(response.Errors) Then
                        ' Any element in Errors means False; an empty list falls through to the
                        ' status check.
                        For Each er In response.Errors
                            Return False
                        Next
                    End If

                    With response
                        ' The comparison ignores case. A Nothing Stav raises an exception, which
                        ' the Catch turns into False.
                        If .Stav.ToUpperInvariant = "UKONCENE" Then
                            Return True
                        Else
                            Return False
                        End If
                    End With
                End If

            Catch ex As Exception

                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Test_Ukonceni")

                Return False
            End Try
        End Function

        Private Sub Ulozeni_Nove_Davky()

            Try
                ' Read before the cursor changes. A Nothing SelectedValue throws here, and the
                ' Catch then only logs the exception.
                Dim idVakcinace As String = Cmb_IdVakcinace.SelectedValue.ToString

                Me.Cursor = Cursors.WaitCursor
                Me.UseWaitCursor = True
                Application.DoEvents()

                ' Nothing as the dose id creates a dose. Oprava_Davky passes the selected dose
                ' id to correct one.
                If Vytvor_Nebo_Zmen_Davku(Nothing) Then
                    ' The success message appears only if the reload after saving succeeds, so the
                    ' combos already show the new dose.
                    If Nacist_Vakcinace_Pacienta() Then
                        ClassFce.MsgFrm("Nová dávka byla úspěšně založena.", "", "", "uložení nové dávky", "&OK")
                    End If
                Else
                    Exit Sub
                End If

            Catch ex As Exception

                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Ulozeni_Nove_Davky")
            Finally
                Me.UseWaitCursor = False
                Application.DoEvents()
                Me.Cursor = Cursors.Default

            End Try
        End Sub


        Private Sub ButUlozitNovouDavku_Click(sender As Object, e As EventArgs) Handles ButUlozitNovouDavku.Click
            Try
                Ulozeni_Nove_Davky()

            Catch ex As Exception

                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButUlozitNovouDavku_Click")
            End Try
        End Sub

        ''' <summary>
        ''' Corrects the dose selected in Cmb_IdDavky by passing its id to Vytvor_Nebo_Zmen_Davku.
        ''' Unlike saving a new dose, it does not reload the vaccinations afterwards.
        ''' </summary>
        Private Sub Oprava_Davky()
            Try

                Me.Cursor = Cursors.WaitCursor
                Me.UseWaitCursor = True
                Application.DoEvents()

                If Vytvor_Nebo_Zmen_Davku(CType(Cmb_IdDavky.SelectedValue, String)) Then
                    ClassFce.MsgFrm("Dávka byla úspěšně opravena.", "", "", "oprava dávky", "&OK")
                    ' Focus returns to the substance combo so further corrections can start at the
                    ' first field.
                    ClassFce.CmbFocus(Cmb_OckovaciLatka)
                Else
                    Exit Sub
                End If
            Catch ex As Exception
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Oprava_Davky")
            Finally
                Me.UseWaitCursor = False
                Application.DoEvents()
                Me.Cursor = Cursors.Default
            End Try

        End Sub

        Private Sub ButOpravitDavku_Click(sender As Object, e As EventArgs) Handles ButOpravitDavku.Click
            Try
                Oprava_Davky()
            Catch ex As Exception
                Logger.Error(ex)

                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButOpravitDavku_Click")
            End Try
        End Sub

#End Region

    End Class
End Namespace
