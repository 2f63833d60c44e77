' Holds the vaccination logic of the FormIsin dialog. It loads a patient's vaccinations from the
' ISIN API, shows the chosen one with its doses, and sends new or changed vaccinations back.
' Nacist_Vakcinace_Pacienta binds the filtered list to Cmb_IdVakcinace and selects its last item.
' Cmb_IdVakcinace_SelectedIndexChanged then refills the vaccination fields, binds the doses, and
' decides which action buttons are visible and where they sit. Vytvor_Nebo_Zmen_Vakcinaci builds a
' request from the worker, patient and indication fields, then writes the returned subject details
' into the same boxes the selection handler fills. The Vymaz_ methods reset fields to defaults,
' and the KeyPress handlers filter or recase typed characters.
Imports System.Xml.Serialization
Imports System.ServiceModel
Imports System.Deployment.Application
Imports MelvoVan.Isin.Entity
Imports MelvoVan.Common
Imports MelvoVan.Isin

Namespace Isin.eOckovani

Partial Public Class FormIsin
    Inherits Form

    ''' <summary>
    ''' Validates the form, sends one create-or-update request, and copies the returned subject
    ''' details into the Sub text boxes. Returns True only when the response exists, carries no
    ''' error list and has an Id. Otherwise it shows an error dialog, or logs the exception, and
    ''' returns False. idVakcinace is passed through as the request Id, and whether it is Nothing
    ''' only changes the wording of the error context.
    ''' </summary>
    Private Function Vytvor_Nebo_Zmen_Vakcinaci(ByVal idVakcinace As String) As Boolean
        Try
            ' Nothing is sent when Kontrola_Udaju_Vakcinace rejects the input.
            If Not Kontrola_Udaju_Vakcinace() Then Return False

            Dim request As New Vakcinace.VytvorNeboZmenVakcinaciRequest
            With request
                .Pracovnik = New Pracovnik2
                With .Pracovnik
                    .NrzpCislo = Txt_Nrzp.Text
                    .Pcz = Txt_Pcz.Text
                    .Prijmeni = Txt_PPri.Text
                    .Jmeno = Txt_PJme.Text
                    ' The birth number goes out without its slash, e.g. "123456/7890" is sent as
                    ' "1234567890".
                    .RodneCislo = Replace(Txt_PRc.Text, "/", "")
                End With

                .Id = idVakcinace
                .PacientId = Txt_IdPacIsin.Text
                .TypOckovaniKod = Cmb_TypOckovani.SelectedValue.ToString
                .Indikace = New List(Of String)
                ' Each of the six indication combos adds its SelectedValue only when
                ' ClassFce.Je_Text accepts its visible text. Codes keep the combo order 1 to 6,
                ' and an empty combo leaves no gap in the list.
                If ClassFce.Je_Text(Cmb_Indikace1.Text) Then .Indikace.Add(Cmb_Indikace1.SelectedValue.ToString)
                If ClassFce.Je_Text(Cmb_Indikace2.Text) Then .Indikace.Add(Cmb_Indikace2.SelectedValue.ToString)
                If ClassFce.Je_Text(Cmb_Indikace3.Text) Then .Indikace.Add(Cmb_Indikace3.SelectedValue.ToString)
                If ClassFce.Je_Text(Cmb_Indikace4.Text) Then .Indikace.Add(Cmb_Indikace4.SelectedValue.ToString)
                If ClassFce.Je_Text(Cmb_Indikace5.Text) Then .Indikace.Add(Cmb_Indikace5.SelectedValue.ToString)
                If ClassFce.Je_Text(Cmb_Indikace6.Text) Then .Indikace.Add(Cmb_Indikace6.SelectedValue.ToString)
                .IndikaceJina = ClassFce.MyStr(Txt_IndikaceJina.Text, True)
            End With

            Dim response = Api.ApiVakcinace.VytvorNeboZmenVakcinaci(request)

            If IsNothing(response) Then
                ' A missing response counts as failure. The IIf labels the action as saving a new
                ' vaccination when idVakcinace is Nothing, and as correcting one otherwise.
                ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", IIf(IsNothing(idVakcinace), "uložení nové vakcinace", "oprava vakcinace"), "Z&pět", True)
                Return False
            End If

            If Not IsNothing(response.Errors) Then
                ' Only the first error is shown, because the method returns inside the loop.
                For Each xer As ResponseError In response.Errors
                    ClassFce.ErrFrm(xer.Message, "", "", IIf(IsNothing(idVakcinace), "uložení nové vakcinace", "oprava vakcinace"), "Z&pět", True)
                    Return False
                Next
            End If

            ' A response without an Id counts as failure even when no errors were reported.
            If IsNothing(response.Id) Then
                ClassFce.ErrFrm("Systém ISIN vrátil chybný výsledek (ID vakcinace IsNothing) !", "", "", IIf(IsNothing(idVakcinace), "uložení nové vakcinace", "oprava vakcinace"), "Z&pět", True)
                Return False
            End If

            With response
                ' Subject details are optional in the response. When they are absent, the Sub
                ' boxes keep their current contents.
                If Not IsNothing(.Subjekt) Then
                    With .Subjekt
                        Txt_SubIco.Text = ClassFce.MyStr(.SubjektIco, True)
                        Txt_SubNaz.Text = ClassFce.MyStr(.NazevPracoviste, True)
                        Txt_SubJmePri.Text = ClassFce.MyStr(.JmenoAPrijmeniUzivatele, True)
                    End With
                End If
            End With

            Return True

        Catch ex As Exception
            ' Every exception is logged. A message box appears only when GlobalParams.HlaAll is
            ' set, and the False return lets the caller treat it like an API failure.
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vytvor_Nebo_Zmen_Vakcinaci")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every character typed into the two surname boxes is turned into its uppercase form before it
    ''' is inserted.
    ''' </summary>
    Private Sub Txt_Jen_Velke(sender As Object, e As KeyPressEventArgs) Handles Txt_PPri.KeyPress, Txt_Pri.KeyPress
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub Txt_Prvni_Velke(sender As Object, e As KeyPressEventArgs) Handles Txt_Jme.KeyPress, Txt_PJme.KeyPress
        ' The decision rests only on the current text length, not on the caret position. In an
        ' empty box the first key becomes uppercase, and any later key becomes lowercase wherever
        ' it is inserted.
        If Len(sender.Text) > 0 Then
            e.KeyChar = LCase(e.KeyChar)
        Else
            e.KeyChar = UCase(e.KeyChar)
        End If
    End Sub

    Private Sub Txt_Jen_Cislice(sender As Object, e As KeyPressEventArgs) Handles _
        Txt_Poj.KeyPress,
        Txt_TelM.KeyPress,
        Txt_Nrzp.KeyPress,
        Txt_Pcz.KeyPress,
        Txt_TelP.KeyPress, Txt_PIcp.KeyPress, Txt_PIco.KeyPress,
        Txt_Rc.KeyPress,
        Txt_PRc.KeyPress,
        Txt_IdPacIsin.KeyPress,
        Cmb_Psc.KeyPress
        ' Keys that are neither digits nor control characters are swallowed by setting Handled,
        ' and a sound is played. Backspace and other control keys still pass through to the
        ' numeric boxes.
        If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar)) Then
            e.Handled = True
            My.Computer.Audio.Play(My.Resources.Ding, AudioPlayMode.Background)
        End If
    End Sub

    Private Sub Cmb_Indikace1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Indikace1.SelectedIndexChanged

    End Sub

    Private Sub Txt_Poj_TextChanged(sender As Object, e As EventArgs) Handles Txt_Poj.TextChanged

    End Sub

    Private Sub Txt_Mis_TextChanged(sender As Object, e As EventArgs) Handles Txt_Mis.TextChanged
        ' Each change to the place name refills the postcode list for the trimmed text.
        Naplneni_Cmb_Psc(ClassFce.MyStr(Txt_Mis.Text, True))
    End Sub

    Private Sub Cmb_Psc_TextChanged(sender As Object, e As EventArgs) Handles Cmb_Psc.TextChanged

    End Sub

    Private Sub Txt_TelM_TextChanged(sender As Object, e As EventArgs) Handles Txt_TelM.TextChanged

    End Sub

    Private Sub Txt_Email_TextChanged(sender As Object, e As EventArgs) Handles Txt_Email.TextChanged

    End Sub

    Private Sub Txt_Nrzp_TextChanged(sender As Object, e As EventArgs) Handles Txt_Nrzp.TextChanged

    End Sub

    Private Sub Txt_Pcz_TextChanged(sender As Object, e As EventArgs) Handles Txt_Pcz.TextChanged

    End Sub

    Private Sub Chk_UkazVsechnyVakciny_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_UkazVsechnyVakciny.CheckedChanged
        ' The handler only reacts while _moznoCheck is set. Otherwise the checkbox can change
        ' without storing the setting or reloading the list.
        If _moznoCheck Then
            Cursor = Cursors.WaitCursor
            UseWaitCursor = True
            ' DoEvents lets the wait cursor paint before the blocking API call in
            ' Nacist_Vakcinace_Pacienta.
            Application.DoEvents()

            ' The checkbox state is stored in the shared settings before the list is reloaded.
            ClassDekl.GSet.UkazVsechnyVakciny = Chk_UkazVsechnyVakciny.Checked
            Nacist_Vakcinace_Pacienta()

            UseWaitCursor = False
            Application.DoEvents()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Resets the vaccination fields and subject boxes. Any exception is logged rather than thrown,
    ''' so callers continue with whatever was already cleared.
    ''' </summary>
    Private Sub Vymaz_FrmVakcinace()
        Try
            If Cmb_TypOckovani.Items.Count = 2 Then
                Cmb_TypOckovani.SelectedIndex = 1
            Else
                Cmb_TypOckovani.SelectedValue = ""
            End If
            Cmb_Indikace1.SelectedValue = ""
            Cmb_Indikace2.SelectedValue = ""
            Cmb_Indikace3.SelectedValue = ""
            Cmb_Indikace4.SelectedValue = ""
            Cmb_Indikace5.SelectedValue = ""
            Cmb_Indikace6.SelectedValue = ""
            Txt_IndikaceJina.Text = ""
            Txt_SubIco.Text = ""
            Txt_SubNaz.Text = ""
            Txt_SubJmePri.Text = ""
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vymaz_FrmVakcinace")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the dose fields. The batch, half-dose and no-appointment fields take their defaults
    ''' from ClassDekl.GSet, the two date pickers take today's date, and the insurer combo takes the
    ''' patient's insurer from Txt_Poj.
    ''' </summary>
    Private Sub Vymaz_FrmDavky()
        Try
            Cmb_OckovaciLatka.SelectedValue = ""
            Dtp_DatumVakcinace.Text = Format(Now, "dd.MM.yyyy")
            Cmb_TypVykonu.SelectedValue = ""
            Txt_Sarze.Text = ClassDekl.GSet.Sarze
            Cmb_AplikacniCesta.SelectedValue = ""
            Cmb_MistoAplikace.SelectedValue = ""
            Dtp_DatumExpirace.Text = Format(Now, "dd.MM.yyyy")
            Txt_DavkaPozn.Text = ""
            Chk_UznatJinouZemi.Checked = False
            Cmb_JinaZeme.Text = ""
            Cmb_ZdrPoj.SelectedValue = Txt_Poj.Text
            Chk_PolovicniDavka.Checked = ClassDekl.GSet.PolovicniDavka
            Chk_BezObjednani.Checked = ClassDekl.GSet.BezObjednani
            Txt_DavkaSubIco.Text = ""
            Txt_DavkaSubNaz.Text = ""
            Txt_DavkaSubJmePri.Text = ""
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vymaz_FrmDavky")
        End Try
    End Sub

    ''' <summary>
    ''' Asks ISIN for all vaccinations of the patient in Txt_IdPacIsin and binds the matching ones
    ''' to Cmb_IdVakcinace. It then sets up the form either for entering a first vaccination or for
    ''' working with existing ones. Returns False on a missing response, on the first reported
    ''' error, or on an exception.
    ''' </summary>
    Private Function Nacist_Vakcinace_Pacienta() As Boolean
        Try
            Dim request As New Vakcinace.NacistVakcinacePacientaRequest
            With request
                .PracovnikNrzpCislo = Txt_Nrzp.Text
                .Pcz = Txt_Pcz.Text
                .PacientId = Txt_IdPacIsin.Text
            End With

            Dim response = Api.ApiVakcinace.NacistVakcinacePacienta(request)

            If IsNothing(response) Then
                ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek !", "", "", "načíst vakcinace pacienta", "Z&pět", True)
                Return False
            End If

            If Not IsNothing(response.Errors) Then
                For Each xer As ResponseError In response.Errors
                    ClassFce.ErrFrm(xer.Message, "", "", "načíst vakcinace pacienta", "Z&pět", True)
                    Return False
                Next
            End If

            ' Only vaccinations in the states Ukoncene, Indikovano or Probihajici are kept. The
            ' comparison is case-insensitive because both sides are uppercased with the invariant
            ' culture.
            Dim vsechnyVakcinace As IEnumerable(Of VakcinacePacienta) = response.ToList
            Dim listVakcinace As IEnumerable(Of VakcinacePacienta) = vsechnyVakcinace.Where(Function(response2) response2.Stav.ToUpperInvariant = "Ukoncene".ToUpperInvariant Or
                                                                                            response2.Stav.ToUpperInvariant = "Indikovano".ToUpperInvariant Or
                                                                                            response2.Stav.ToUpperInvariant = "Probihajici".ToUpperInvariant)
            ' The member names are set before DataSource, so the binding uses them for display
            ' text and value. Assigning the list can raise SelectedIndexChanged, which runs the
            ' handler that fills the fields.
            Cmb_IdVakcinace.DisplayMember = "DisplayMember"
            Cmb_IdVakcinace.ValueMember = "Id"
            Cmb_IdVakcinace.DataSource = listVakcinace.ToList

            ' The last vaccination in the list is selected, e.g. with three matching records the
            ' third is shown, and that selection change loads its details and doses.
            If listVakcinace.Count > 0 Then Cmb_IdVakcinace.SelectedItem = listVakcinace.Last

            ' With no matching vaccination, every action button except ButUlozitNovouVakcinaci is
            ' hidden, both panels are cleared and the dose section is disabled. This leaves
            ' creating a new vaccination as the only action.
            If Cmb_IdVakcinace.Items.Count = 0 Then
                Cmb_IdVakcinace.Enabled = False
                ButVytvoritVakcinaci.Visible = False
                ButVytvoritNovouDavku.Visible = False
                ButUlozitNovouDavku.Visible = False
                ButOpravitDavku.Visible = False
                ButOpravitVakcinaci.Visible = False
                ButUkoncitVakcinaci.Visible = False
                ButZrusitVakcinaci.Visible = False
                ButCertifikat.Visible = False
                ButUlozitNovouVakcinaci.Visible = True
                Vymaz_FrmVakcinace()
                Vymaz_FrmDavky()
                ' When the type combo has two entries, the type is already preselected by
                ' Vymaz_FrmVakcinace, so focus goes to the first indication instead.
                If Cmb_TypOckovani.Items.Count = 2 Then
                    ClassFce.CmbFocus(Cmb_Indikace1)
                Else
                    ClassFce.CmbFocus(Cmb_TypOckovani)
                End If
                Cmb_IdDavky.Enabled = False
                Cmb_IdDavky.SelectedIndex = -1
                Lbl_PocetDavek.Text = "poč. dávek 0"
                FrmDavky.Enabled = False
            Else
                ' For an existing selection, the correct, finish and cancel buttons follow the
                ' record's state. The cancel button is shown for finished or indicated records
                ' only when GlobalParams.HlaAll is set.
                Cmb_IdVakcinace.Enabled = True
                If Not IsNothing(Cmb_IdVakcinace.SelectedItem) Then
                    Dim vakVse As VakcinacePacienta = Cmb_IdVakcinace.SelectedItem
                    If Not IsNothing(vakVse) Then
                        If vakVse.Stav.ToUpperInvariant = "Zruseno".ToUpperInvariant Then
                            ButOpravitVakcinaci.Visible = False
                            ButUkoncitVakcinaci.Visible = False
                            ButZrusitVakcinaci.Visible = False
                        ElseIf vakVse.Stav.ToUpperInvariant = "Ukoncene".ToUpperInvariant Then
                            ButOpravitVakcinaci.Visible = True
                            ButUkoncitVakcinaci.Visible = False
                            If GlobalParams.HlaAll Then
                                ButZrusitVakcinaci.Visible = True
                            Else
                                ButZrusitVakcinaci.Visible = False
                            End If
                        ElseIf vakVse.Stav.ToUpperInvariant = "Probihajici".ToUpperInvariant Then
                            ButOpravitVakcinaci.Visible = True
                            ButUkoncitVakcinaci.Visible = True
                            ButZrusitVakcinaci.Visible = False
                        ElseIf vakVse.Stav.ToUpperInvariant = "Indikovano".ToUpperInvariant Then
                            ButOpravitVakcinaci.Visible = True
                            ButUkoncitVakcinaci.Visible = False
                            If GlobalParams.HlaAll Then
                                ButZrusitVakcinaci.Visible = True
                            Else
                                ButZrusitVakcinaci.Visible = False
                            End If
                        End If
                        If vakVse.Davky.Count = 0 Then
                        End If
                    End If
                End If
                FrmDavky.Enabled = True
                ButUlozitNovouVakcinaci.Visible = False
            End If

            Return True

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacist_Vakcinace_Pacienta")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Refills the vaccination panel from the selected VakcinacePacienta, binds its doses to
    ''' Cmb_IdDavky, and then shows and positions the action buttons by state. It clears the panel
    ''' first so values from the previous selection do not remain.
    ''' </summary>
    Private Sub Cmb_IdVakcinace_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_IdVakcinace.SelectedIndexChanged
        Try
            Vymaz_FrmVakcinace()
            Dim vakVse As VakcinacePacienta = Cmb_IdVakcinace.SelectedItem
            If Not IsNothing(vakVse) Then
                Cmb_TypOckovani.SelectedValue = vakVse.TypOckovaniKod
                If Not IsNothing(vakVse.Indikace) Then
                    ' Each indication code goes into the first combo whose text Je_Text does not
                    ' accept. This relies on Vymaz_FrmVakcinace having just cleared them, and any
                    ' codes beyond the sixth are not shown.
                    For Each ind As String In vakVse.Indikace
                        If Not ClassFce.Je_Text(Cmb_Indikace1.Text) Then
                            Cmb_Indikace1.SelectedValue = ind
                        ElseIf Not ClassFce.Je_Text(Cmb_Indikace2.Text) Then
                            Cmb_Indikace2.SelectedValue = ind
                        ElseIf Not ClassFce.Je_Text(Cmb_Indikace3.Text) Then
                            Cmb_Indikace3.SelectedValue = ind
                        ElseIf Not ClassFce.Je_Text(Cmb_Indikace4.Text) Then
                            Cmb_Indikace4.SelectedValue = ind
                        ElseIf Not ClassFce.Je_Text(Cmb_Indikace5.Text) Then
                            Cmb_Indikace5.SelectedValue = ind
                        ElseIf Not ClassFce.Je_Text(Cmb_Indikace6.Text) Then
                            Cmb_Indikace6.SelectedValue = ind
                        End If
                    Next
                End If
                Txt_IndikaceJina.Text = ClassFce.MyStr(vakVse.IndikaceJina, True)
                If Not IsNothing(vakVse.Subjekt) Then
                    With vakVse.Subjekt
                        Txt_SubIco.Text = ClassFce.MyStr(.SubjektIco, True)
                        Txt_SubNaz.Text = ClassFce.MyStr(.NazevPracoviste, True)
                        Txt_SubJmePri.Text = ClassFce.MyStr(.JmenoAPrijmeniUzivatele, True)
                    End With
                End If
                If vakVse.Zaregistrovan Then

                End If
                If Not IsNothing(vakVse.SeznamRezervaci) Then
                    For Each rez As Isin.Entity.Rezervace In vakVse.SeznamRezervaci
                        With rez

                        End With
                    Next
                End If
                ' The label shows the dose count, e.g. "poč. dávek 2" for two doses.
                Lbl_PocetDavek.Text = "poč. dávek " + vakVse.Davky.Count.ToString
                ' Without doses the dose panel is reset and its selector is disabled.
                If vakVse.Davky.Count = 0 Then
                    Vymaz_FrmDavky()
                    Cmb_IdDavky.SelectedIndex = -1
                    Cmb_IdDavky.Enabled = False
                Else
                    Cmb_IdDavky.SelectedIndex = -1
                    ' DataSource is cleared before the member names change and the new list is
                    ' bound. The first dose is then selected so its details load.
                    Cmb_IdDavky.DataSource = Nothing
                    Cmb_IdDavky.DisplayMember = "id"
                    Cmb_IdDavky.ValueMember = "id"
                    Cmb_IdDavky.DataSource = vakVse.Davky
                    Cmb_IdDavky.SelectedIndex = 0
                    Cmb_IdDavky.Enabled = True
                End If

                ' The buttons in the bottom row are laid out from right to left, starting left of
                ' ButCancelOcko with an 8-pixel gap. Each button's Left is the previous button's
                ' Left minus its own width minus 8, e.g. 600 − 100 − 8 = 492. Only the buttons
                ' shown for the state are placed, so the row has no holes.
                If vakVse.Stav.ToUpperInvariant = "Zruseno".ToUpperInvariant Then
                    ButUlozitNovouDavku.Visible = False
                    ButVytvoritNovouDavku.Visible = False
                    ButOpravitDavku.Visible = False
                    ButOpravitVakcinaci.Visible = False
                    ButUkoncitVakcinaci.Visible = False
                    ButZrusitVakcinaci.Visible = False
                    ButCertifikat.Visible = False
                    ButVytvoritVakcinaci.Visible = False
                ElseIf vakVse.Stav.ToUpperInvariant = "Ukoncene".ToUpperInvariant Then
                    ButUlozitNovouDavku.Visible = False
                    ButUkoncitVakcinaci.Visible = False
                    ButVytvoritNovouDavku.Visible = True
                    ButOpravitDavku.Visible = True
                    ButOpravitVakcinaci.Visible = True
                    ButVytvoritVakcinaci.Visible = True
                    ButCertifikat.Visible = True
                    If GlobalParams.HlaAll Then
                        ButZrusitVakcinaci.Visible = True
                    Else
                        ButZrusitVakcinaci.Visible = False
                    End If
                    ButVytvoritNovouDavku.Location = New Point(ButCancelOcko.Left - ButVytvoritNovouDavku.Width - 8, ButCancelOcko.Top)
                    ButOpravitDavku.Location = New Point(ButVytvoritNovouDavku.Left - ButOpravitDavku.Width - 8, ButCancelOcko.Top)
                    ButOpravitVakcinaci.Location = New Point(ButOpravitDavku.Left - ButOpravitVakcinaci.Width - 8, ButCancelOcko.Top)
                    ButVytvoritVakcinaci.Location = New Point(ButOpravitVakcinaci.Left - ButVytvoritVakcinaci.Width - 8, ButCancelOcko.Top)
                    ButCertifikat.Location = New Point(ButVytvoritVakcinaci.Left - ButCertifikat.Width - 8, ButCancelOcko.Top)
                    ButZrusitVakcinaci.Location = New Point(ButCertifikat.Left - ButZrusitVakcinaci.Width - 8, ButCancelOcko.Top)
                Else
                    ' Every other state hides create-vaccination and certificate, and always
                    ' offers correcting the vaccination.
                    ButVytvoritVakcinaci.Visible = False
                    ButCertifikat.Visible = False
                    ButOpravitVakcinaci.Visible = True
                    ' Without doses only the save-first-dose button is offered. With doses the
                    ' new-dose and correct-dose buttons replace it, and the correct-vaccination
                    ' button is placed left of whichever set is shown.
                    If vakVse.Davky.Count = 0 Then
                        ButVytvoritNovouDavku.Visible = False
                        ButOpravitDavku.Visible = False
                        ButUlozitNovouDavku.Visible = True
                        ButUlozitNovouDavku.Location = New Point(ButCancelOcko.Left - ButUlozitNovouDavku.Width - 8, ButCancelOcko.Top)
                        ButOpravitVakcinaci.Location = New Point(ButUlozitNovouDavku.Left - ButOpravitVakcinaci.Width - 8, ButCancelOcko.Top)
                    Else
                        ButUlozitNovouDavku.Visible = False
                        ButVytvoritNovouDavku.Visible = True
                        ButOpravitDavku.Visible = True
                        ButVytvoritNovouDavku.Location = New Point(ButCancelOcko.Left - ButVytvoritNovouDavku.Width - 8, ButCancelOcko.Top)
                        ButOpravitDavku.Location = New Point(ButVytvoritNovouDavku.Left - ButOpravitDavku.Width - 8, ButCancelOcko.Top)
                        ButOpravitVakcinaci.Location = New Point(ButOpravitDavku.Left - ButOpravitVakcinaci.Width - 8, ButCancelOcko.Top)
                    End If
                    ' A running vaccination also gets the finish and certificate buttons, placed
                    ' further left. The cancel button is hidden but still given a position.
                    If vakVse.Stav.ToUpperInvariant = "Probihajici".ToUpperInvariant Then
                        ButUkoncitVakcinaci.Visible = True
                        ButCertifikat.Visible = True
                        ButZrusitVakcinaci.Visible = False
                        ButUkoncitVakcinaci.Location = New Point(ButOpravitVakcinaci.Left - ButUkoncitVakcinaci.Width - 8, ButCancelOcko.Top)
                        ButCertifikat.Location = New Point(ButUkoncitVakcinaci.Left - ButCertifikat.Width - 8, ButCancelOcko.Top)
                        ButZrusitVakcinaci.Location = New Point(ButCertifikat.Left - ButZrusitVakcinaci.Width - 8, ButCancelOcko.Top)
                    ElseIf vakVse.Stav.ToUpperInvariant = "Indikovano".ToUpperInvariant Then
                        ButUkoncitVakcinaci.Visible = False
                        If GlobalParams.HlaAll Then
                            ButZrusitVakcinaci.Visible = True
                        Else
                            ButZrusitVakcinaci.Visible = False
                        End If
                        ButZrusitVakcinaci.Location = New Point(ButOpravitVakcinaci.Left - ButZrusitVakcinaci.Width - 8, ButCancelOcko.Top)
                    End If
                End If


            End If
        Catch ex As Exception
            ' Errors while filling the panel are logged, and a message box is shown only when
            ' GlobalParams.HlaAll is set. The panel may therefore stay partly filled.
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Cmb_IdVakcinaci_SelectedIndexChanged")
        End Try
    End Sub

End Class

End Namespace
