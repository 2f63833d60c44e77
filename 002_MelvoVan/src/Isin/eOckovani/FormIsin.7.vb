' Checks and sends vaccination and vaccine-dose data entered on the form to the ISIN service
' through ApiVakcinace, and switches the form between its new-vaccination and edit modes. Each
' validation routine stops at the first missing or malformed field, shows an error dialog and
' usually moves focus to that control. A dose is validated, sent as a request, and the response is
' checked for emptiness, reported errors and a missing ID. Only after that is the dose merged with
' the returned values and written to the local MDB database. A new vaccination must be saved, and
' the patient's vaccinations reloaded, before the dose frame is enabled again.
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.GlobalParams
Imports MelvoVan.Common.ClassDbs
Imports MelvoVan.Isin.Api

Namespace Isin.eOckovani
Partial Public Class FormIsin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' inId is Nothing for a new dose and holds the dose ID for a correction. Checks run in a fixed
    ''' order and return False at the first failure, so the user sees one message at a time.
    ''' </summary>
    Private Function Kontrola_Udaju_Davky(ByVal inId As String) As Boolean

        Try

            If Not Je_Text(Txt_IdPacIsin.Text) Then
                ErrFrm("Schází ID pacienta pro systém ISIN, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                Return False
            End If

            ' The NRZP must give exactly 9 characters after MyStr. An 8- or 10-character entry
            ' fails here and no focus is set.
            If Not (Len(MyStr(Txt_Nrzp.Text, True)) = 9) Then
                ErrFrm("Schází nebo chybně zapsané NRZP pracovníka, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                Return False
            End If

            ' The PČZ must likewise give exactly 3 characters after MyStr.
            If Not (Len(MyStr(Txt_Pcz.Text, True)) = 3) Then
                ErrFrm("Schází nebo chybně zapsané PČZ pracovníka, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                Return False
            End If

            If Not Je_Text(Cmb_OckovaciLatka.Text) Then
                ErrFrm("Schází zadání očkovací látky, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                CmbFocus(Cmb_OckovaciLatka)
                Return False
            End If

            ' The vaccination date is validated only for a new dose. For a correction this check
            ' is skipped, and the later Convert.ToDateTime in Vytvor_Nebo_Zmen_Davku is the only
            ' check.
            If IsNothing(inId) Then
                If Not Platne_Datum(MyStr(Dtp_DatumVakcinace.Text, True), False, Now.ToString("dd.MM.yyyy")) Then
                    ErrFrm("Schází nebo chybně zadané datum vakcinace, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                    DtpFocus(Dtp_DatumVakcinace)
                    Return False
                End If
            End If

            If Not Je_Text(Cmb_TypVykonu.Text) Then
                ErrFrm("Schází zadání typu výkonu (číslo aplikace očkování), opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                CmbFocus(Cmb_TypVykonu)
                Return False
            End If

            If Not Je_Text(Txt_Sarze.Text) Then
                ErrFrm("Schází zadání čísla šarže, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                TxtFocus(Txt_Sarze)
                Return False
            End If

            If Not Je_Text(Cmb_MistoAplikace.Text) Then
                ErrFrm("Schází zadání místa aplikace, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                CmbFocus(Cmb_MistoAplikace)
                Return False
            End If

            ' The expiry date is always checked, for new doses and corrections alike, with a fixed
            ' reference date passed to Platne_Datum instead of today's date.
            If Not Platne_Datum(MyStr(Dtp_DatumExpirace.Text, True), False, "01.01.2020") Then
                ErrFrm("Schází nebo chybně zadané datum expirace vakcíny, opravte !", "", "", "kontrola údajů dávky", "Z&pět", True)
                DtpFocus(Dtp_DatumExpirace)
                Return False
            End If

            Return True

        Catch ex As Exception

            ' Any exception counts as a failed validation. The message box appears only when
            ' HlaAll is set.
            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Kontrola_Udaju_Davky")
            Return False

        End Try

    End Function

    ' parametr je "nothing" pokud jde o nový záznam, jinak jde o opravu existujícího záznamu,
    ' pokud jde o opravu, je v parametru IdDavky příslušné GUID dávky
    Private Function Vytvor_Nebo_Zmen_Davku(ByVal idDavky As String) As Boolean

        ' Returns True only when ISIN accepted the dose and the MDB write finished. Any earlier
        ' failure returns False with nothing stored locally.
        Try

            ' With no vaccination loaded or selected, the method returns False without a message,
            ' because a dose has to belong to a vaccination.
            If Not Cmb_IdVakcinace.Items.Count > 0 Then Return False
            If Not Je_Text(Cmb_IdVakcinace.Text) Then Return False
            If Not Kontrola_Udaju_Davky(idDavky) Then Return False

            Dim DatDav As New TypDavkaMdb
            Dim Req As New Entity.Vakcinace.VytvorNeboZmenDavkuRequest
            Dim Ret As Entity.Vakcinace.VytvorNeboZmenDavkuResponse

            With Req

                ' The worker is identified by the same NRZP and PČZ values that
                ' Kontrola_Udaju_Davky has just length-checked.
                .Pracovnik = New MelvoVan.Isin.Entity.Pracovnik2
                .Pracovnik.NrzpCislo = MyStr(Txt_Nrzp.Text, True)
                .Pracovnik.Pcz = MyStr(Txt_Pcz.Text, True)

                .VakcinaceId = Cmb_IdVakcinace.SelectedValue
                ' A Nothing Id makes the request create a dose, and a GUID makes it change that
                ' dose.
                .Id = idDavky
                .OckovaciLatkaKod = Cmb_OckovaciLatka.SelectedValue
                ' Convert.ToDateTime throws if the picker text cannot be parsed. The Catch below
                ' then turns that into a False return.
                .DatumVakcinace = Convert.ToDateTime(Dtp_DatumVakcinace.Text)
                .TypVykonuKod = Cmb_TypVykonu.SelectedValue
                .Sarze = MyStr(Txt_Sarze.Text, True)
                ' The batch number is also kept in the shared GSet object, so code elsewhere can
                ' reuse the last batch entered.
                GSet.Sarze = .Sarze
                .MistoAplikaceKod = Cmb_MistoAplikace.SelectedValue
                .Expirace = Convert.ToDateTime(Dtp_DatumExpirace.Text)

                .Poznamka = MyStr(Txt_DavkaPozn.Text, True)

                .UznatJinouZemi = Chk_UznatJinouZemi.Checked
                .UznanaZemeKod = Cmb_JinaZeme.SelectedValue
                .ZdravotniPojistovnaKod = Cmb_ZdrPoj.SelectedValue
                .BezObjednani = Chk_BezObjednani.Checked
                .PolovicniDavka = Chk_PolovicniDavka.Checked

            End With

            ' This is the only call to ISIN in this method. Everything after it depends on the
            ' response it returns.
            Ret = ApiVakcinace.VytvorNeboZmenDavku(Req)

            If IsNothing(Ret) Then
                ' IIf picks the dialog context: "uložení nové dávky" when idDavky is Nothing,
                ' otherwise "oprava dávky".
                ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", IIf(IsNothing(idDavky), "uložení nové dávky", "oprava dávky"), "Z&pět", True)
                Return False
            End If

            ' The loop returns inside its first pass, so only the first reported error is shown
            ' even when ISIN returns several.
            If Not IsNothing(Ret.Errors) Then
                For Each err As Entity.ResponseError In Ret.Errors
                    ErrFrm(err.Message, "", "", IIf(IsNothing(idDavky), "uložení nové dávky", "oprava dávky"), "Z&pět", True)
                    Return False
                Next
            End If

            ' A response without a dose ID is treated as a failure, because the local record is
            ' keyed by that ID.
            If IsNothing(Ret.Id) Then
                ErrFrm("Systém ISIN vrátil chybný výsledek (ID dávky IsNothing) !", "", "", IIf(IsNothing(idDavky), "uložení nové dávky", "oprava dávky"), "Z&pět", True)
                Return False
            End If

            ' The record is reset first, then filled from the form, so fields the form does not
            ' set do not carry stale values.
            Vynulovani_Davka(DatDav)
            DatDav.Nrzp = MyStr(Txt_Nrzp.Text, True)
            DatDav.Pcz = MyStr(Txt_Pcz.Text, True)
            DatDav.IdPacIsin = MyStr(Txt_IdPacIsin.Text, True)
            DatDav.Jme = MyStr(Txt_Jme.Text, True)
            DatDav.Pri = MyStr(Txt_Pri.Text, True)
            ' The birth number is stored through DoplnLomitko rather than exactly as typed.
            DatDav.Rc = DoplnLomitko(MyStr(Txt_Rc.Text, True))
            DatDav.DatNar = Dtp_DatumNarozeni.Value
            DatDav.Mis = MyStr(Txt_Mis.Text, True)
            DatDav.Psc = MyStr(Cmb_Psc.Text, True)
            DatDav.TelM = MyStr(Txt_TelM.Text, True)
            DatDav.TelP = MyStr(Txt_TelP.Text, True)
            DatDav.Email = MyStr(Txt_Email.Text, True)
            DatDav.ZemObcan = Cmb_ZemObcan.SelectedValue
            DatDav.TypOckKod = Cmb_TypOckovani.SelectedValue
            DatDav.TypOckNaz = Cmb_TypOckovani.Text
            DatDav.Poj = MyStr(Txt_Poj.Text, True)
            DatDav.OckLatKod = Cmb_OckovaciLatka.SelectedValue
            DatDav.OckLatNaz = Cmb_OckovaciLatka.Text
            DatDav.DatVak = Dtp_DatumVakcinace.Value
            DatDav.TypVykKod = Cmb_TypVykonu.SelectedValue
            DatDav.TypVykNaz = Cmb_TypVykonu.Text
            DatDav.Sarze = MyStr(Txt_Sarze.Text, True)
            DatDav.AplCestaKod = Cmb_AplikacniCesta.SelectedValue
            DatDav.AplCestaNaz = Cmb_AplikacniCesta.Text
            DatDav.MisAplKod = Cmb_MistoAplikace.SelectedValue
            DatDav.MisAplNaz = Cmb_MistoAplikace.Text
            DatDav.DatExp = Dtp_DatumExpirace.Value
            DatDav.UznatJinouZemi = Chk_UznatJinouZemi.Checked
            DatDav.JinaZemeKod = Cmb_JinaZeme.SelectedValue
            DatDav.BezObjednani = Chk_BezObjednani.Checked
            DatDav.PolovicniDavka = Chk_BezObjednani.Checked
            DatDav.Pozn = MyStr(Txt_DavkaPozn.Text, True)

            ' Values returned by ISIN overwrite the form values copied just above, so the MDB
            ' stores what the server saved. The form-only fields, such as the patient details,
            ' route and codes not echoed back, keep their form values.
            With Ret
                DatDav.IdDav = .Id
                DatDav.IdVak = .VakcinaceId
                DatDav.OckLatKod = .OckovaciLatkaKod
                DatDav.OckLatNaz = .OckovaciLatkaNazev
                DatDav.DatVak = .DatumVakcinace
                DatDav.TypVykKod = .TypVykonuKod
                DatDav.TypVykNaz = .TypVykonuNazev
                DatDav.Sarze = .Sarze
                DatDav.AplCestaKod = .AplikacniCestaKod
                DatDav.AplCestaNaz = .AplikacniCestaNazev
                DatDav.MisAplKod = .MistoAplikaceKod
                DatDav.MisAplNaz = .MistoAplikaceNazev
                DatDav.DatExp = .Expirace
                DatDav.UznatJinouZemi = .UznatJinouZemi
                DatDav.JinaZemeKod = .UznanaZemeKod
                DatDav.BezObjednani = .BezObjednani
                DatDav.PolovicniDavka = .PolovicniDavka
                DatDav.Poj = .ZdravotniPojistovnaKod
                DatDav.Pozn = .Poznamka

                ' Subject data is optional in the response. When it is present, it is shown in the
                ' dose fields on the form and stored in the record. When it is absent, those
                ' fields keep whatever they held.
                If Not IsNothing(.Subjekt) Then
                    With .Subjekt
                        Txt_DavkaSubIco.Text = MyStr(.SubjektIco, True)
                        DatDav.SubIco = MyStr(.SubjektIco, True)
                        Txt_DavkaSubNaz.Text = MyStr(.NazevPracoviste, True)
                        DatDav.SubNaz = MyStr(.NazevPracoviste, True)
                        Txt_DavkaSubJmePri.Text = MyStr(.JmenoAPrijmeniUzivatele, True)
                        DatDav.SubJmePri = MyStr(.JmenoAPrijmeniUzivatele, True)
                    End With
                End If

            End With

            ' zápis nebo oprava v MDB !
            Using conn As New OleDb.OleDbConnection(ConnStrKart())
                ' The MDB write happens only after ISIN has accepted the dose. If the write
                ' throws, the Catch returns False even though ISIN already holds the dose.
                conn.Open()
                AddUpd_IsinDavky_Mdb(conn, DatDav)
            End Using
            Return True

        Catch ex As Exception

            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vytvor_Nebo_Zmen_Davku")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Switches the form into new-vaccination mode. Both ID selectors are cleared and locked, and
    ''' every action button is hidden except the save-new-vaccination button.
    ''' </summary>
    Private Sub Vytvorit_Vakcinaci()

        Try

            Vymaz_FrmVakcinace()
            Vymaz_FrmDavky()

            Lbl_PocetDavek.Text = "poč. dávek 0"
            Cmb_IdVakcinace.Enabled = False
            Cmb_IdVakcinace.SelectedIndex = -1
            Cmb_IdDavky.Enabled = False
            Cmb_IdDavky.SelectedIndex = -1
            ButVytvoritVakcinaci.Visible = False
            ButVytvoritNovouDavku.Visible = False
            ButUlozitNovouDavku.Visible = False
            ButOpravitDavku.Visible = False
            ButOpravitVakcinaci.Visible = False
            ButUkoncitVakcinaci.Visible = False
            ButZrusitVakcinaci.Visible = False
            ButCertifikat.Visible = False
            ButUlozitNovouVakcinaci.Visible = True
            ' The dose frame stays disabled until Ulozeni_Nove_Vakcinace has saved the vaccination
            ' and reloaded the list, so no dose can be entered without a parent vaccination.
            FrmDavky.Enabled = False

            ' When the vaccination-type combo is on index 1, focus goes straight to the first
            ' indication. Otherwise the type must be chosen first.
            If Cmb_TypOckovani.SelectedIndex = 1 Then
                CmbFocus(Cmb_Indikace1)
            Else
                CmbFocus(Cmb_TypOckovani)
            End If

        Catch ex As Exception

            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vytvorit_Vakcinaci")

        End Try

    End Sub

    ''' <summary>
    ''' The handler only delegates, and Vytvorit_Vakcinaci catches its own errors. This Try logs
    ''' anything that still escapes.
    ''' </summary>
    Private Sub ButVytvoritVakcinaci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButVytvoritVakcinaci.Click

        Try
            Vytvorit_Vakcinaci()
        Catch ex As Exception
            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButVytvoritVakcinaci_Click")
        End Try

    End Sub

    Private Sub Ulozeni_Nove_Vakcinace()

        Try

            ' The wait cursor is set and DoEvents pumps messages, so the cursor change is painted
            ' before the blocking service call.
            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            Application.DoEvents()

            ' Passing Nothing asks Vytvor_Nebo_Zmen_Vakcinaci to create a vaccination. The success
            ' message and the dose frame appear only if the list of the patient's vaccinations
            ' also reloads.
            If Vytvor_Nebo_Zmen_Vakcinaci(Nothing) Then
                If Nacist_Vakcinace_Pacienta() Then
                    MsgFrm("Nová vakcinace byla úspěšně uložena,", "pokračujte vytvořením nové dávky !", "", "uložení nové vakcinace", "&OK", True)
                    ' Enabling the dose frame here undoes the lock set in Vytvorit_Vakcinaci, and
                    ' focus moves to the first dose field.
                    FrmDavky.Enabled = True
                    CmbFocus(Cmb_OckovaciLatka)
                End If
            End If

        Catch ex As Exception

            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Ulozeni_Nove_Vakcinace")

        Finally
            ' The Finally block restores the cursor whether the save succeeded, failed or threw.
            Me.UseWaitCursor = False
            Application.DoEvents()
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub ButUlozitNovouVakcinaci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButUlozitNovouVakcinaci.Click

        Try
            Ulozeni_Nove_Vakcinace()
        Catch ex As Exception
            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButUlozitVakcinaci_Click")
        End Try

    End Sub

    Private Sub Oprava_Vakcinace()

        Try

            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            Application.DoEvents()

            ' The selected vaccination ID is passed through MyStr, so Vytvor_Nebo_Zmen_Vakcinaci
            ' receives it as a string and treats the call as a correction.
            If Vytvor_Nebo_Zmen_Vakcinaci(MyStr(Cmb_IdVakcinace.SelectedValue, True)) Then
                MsgFrm("Vakcinace byla úspěšně opravena !", "", "", "Oprava vakcinace", "&OK", True)
                ' After a correction, focus moves to the vaccine substance so a dose can be
                ' entered or edited next.
                CmbFocus(Cmb_OckovaciLatka)
            End If

        Catch ex As Exception

            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Oprava_Vakcinace")

        Finally
            Me.UseWaitCursor = False
            Application.DoEvents()
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub ButOpravitVakcinaci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButOpravitVakcinaci.Click

        Try
            Oprava_Vakcinace()
        Catch ex As Exception
            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButOpravitVakcinaci_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Validates the vaccination header in a fixed order: patient ID, worker identifiers,
    ''' vaccination type, then the indications. It returns False at the first failure.
    ''' </summary>
    Private Function Kontrola_Udaju_Vakcinace() As Boolean

        Try

            If Not Je_Text(Txt_IdPacIsin.Text) Then
                ErrFrm("Schází ID pacienta pro systém ISIN, opravte !", "", "", "kontrola údajů vakcinace", "Z&pět", True)
                Return False
            End If

            If Not (Len(MyStr(Txt_Nrzp.Text, True)) = 9) Then
                ErrFrm("Schází nebo chybně zapsané NRZP pracovníka, opravte !", "", "", "kontrola údajů vakcinace", "Z&pět", True)
                Return False
            End If

            If Not (Len(MyStr(Txt_Pcz.Text, True)) = 3) Then
                ErrFrm("Schází nebo chybně zapsané PČZ pracovníka, opravte !", "", "", "kontrola údajů vakcinace", "Z&pět", True)
                Return False
            End If

            If Not Je_Text(Cmb_TypOckovani.Text) Then
                ErrFrm("Schází zadání typu očkování, opravte !", "", "", "kontrola údajů vakcinace", "Z&pět", True)
                CmbFocus(Cmb_TypOckovani)
                Return False
            End If

            ' At least one of the six indication combos must contain text. If all are empty, focus
            ' returns to the first one.
            If Neni_Text(Cmb_Indikace1.Text) And Neni_Text(Cmb_Indikace2.Text) And _
            Neni_Text(Cmb_Indikace3.Text) And Neni_Text(Cmb_Indikace4.Text) And _
            Neni_Text(Cmb_Indikace5.Text) And Neni_Text(Cmb_Indikace6.Text) Then
                ErrFrm("Schází zadání alespoň jedné indikace, opravte !", "", "", "kontrola údajů vakcinace", "Z&pět", True)
                CmbFocus(Cmb_Indikace1)
                Return False
            End If

            ' Convert.ToString turns an unselected combo's Nothing value into an empty string, so
            ' only real selections can match "J01", in any letter case. If one matches, the
            ' free-text description must be filled in.
            If (Convert.ToString(Cmb_Indikace1.SelectedValue).ToUpperInvariant = "J01" Or _
                Convert.ToString(Cmb_Indikace2.SelectedValue).ToUpperInvariant = "J01" Or _
                Convert.ToString(Cmb_Indikace3.SelectedValue).ToUpperInvariant = "J01" Or _
                Convert.ToString(Cmb_Indikace4.SelectedValue).ToUpperInvariant = "J01" Or _
                Convert.ToString(Cmb_Indikace5.SelectedValue).ToUpperInvariant = "J01" Or _
                Convert.ToString(Cmb_Indikace6.SelectedValue).ToUpperInvariant = "J01") And Neni_Text(Txt_IndikaceJina.Text) Then
                ErrFrm("Zadáváte-li jednu z indikací 'Jiná', musíte vyplnit popis této jiné indikace !", "", "", "kontrola údajů vakcinace", "Z&pět", True)
                TxtFocus(Txt_IndikaceJina)
                Return False
            End If

            Return True

        Catch ex As Exception

            ' As in the other routines, an exception is logged and reported as a failed check
            ' rather than passed to the caller.
            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Kontrola_Udaju_Vakcinace")
            Return False

        End Try

    End Function

End Class
End Namespace
