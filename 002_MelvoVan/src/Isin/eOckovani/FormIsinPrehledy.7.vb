Imports System.Data.OleDb
Imports MelvoVan.Common
Imports MelvoVan.Extensions
Imports MelvoVan.Isin.Entity
Imports MelvoVan.Isin.Entity.CovidTesty
Imports MelvoVan.eOckovani.ClasseOckovani

Namespace Isin.eOckovani
Partial Public Class FormIsinPrehledy
    Inherits System.Windows.Forms.Form

#Region "Přehled rezervací, registrací a očkování"
    ''' <summary>
    ''' Three-state filter: Indeterminate sends nothing.
    ''' </summary>
    Private Function Filtr_Chk(chk As CheckBox) As Boolean?
        ' Checked gives True and unchecked gives False; Indeterminate gives Nothing, so the
        ' request leaves that filter unset.
        If chk.CheckState = CheckState.Indeterminate Then Return Nothing
        Return chk.Checked
    End Function

    ''' <summary>
    ''' Builds the search request from the filter controls, calls the vaccination service, loads the
    ''' returned patients into a DataTable and shows it modally in FormIsinDgv. Each early Exit Sub
    ''' still passes through Finally, which closes the wait form and re-enables the buttons.
    ''' </summary>
    Private Sub Nacist_Moje_Pacienty_Ockovani_Covid19()

        Try
            Button_Disabled()
            ClassFce.GFormCekej_Show(_strpeni)
            ' Lets the wait form paint before the blocking service call.
            Application.DoEvents()

            Dim request = New Vakcinace.NacistMojePacientyOckovaniCovid19Request
            With request
                .PracovnikNrzpCislo = _nrzp
                .Pcz = _pcz
                ' The paging values come straight from the two numeric fields; Txt_Jen_Cislice
                ' lets only digits be typed into them.
                .MaxPocetZaznamu = CInt(Txt_MaxPocZaz.Value)
                .VynechPocetZaznamu = CInt(Txt_VynechPocZaz.Value)
                .RegistraceOckovani = Filtr_Chk(ChkJeRegistrovan)
                ' This filter goes out as text. A checked box gives True, so "True" lowered to
                ' "true"; unchecked gives "false". For Indeterminate the ?. operator skips
                ' ToString, so the field stays Nothing.
                .RezervaceOckovani = Filtr_Chk(ChkJeRezervovan)?.ToString.ToLowerInvariant
                .NaOckovacimSeznamu = Filtr_Chk(ChkJeNaOckovacimSeznamu)
                ' The vaccination-state filter is sent only when the combo holds text; an empty
                ' combo leaves Ockovani unset.
                If Je_Text(Cmb_DleStavuOckovani.Text) Then .Ockovani = Cmb_DleStavuOckovani.Text
                ' The birth-date range is sent only while the no-date box is unchecked; Value.Date
                ' drops the time of day from both ends.
                If Not ChkRezRegOckBezDatumu.Checked Then
                    .DatumNarozeniOd = DtpDatNarOd.Value.Date
                    .DatumNarozeniDo = DtpDatNarDo.Value.Date
                End If
            End With
            Dim response = Api.ApiVakcinace.NacistMojePacientyOckovaniCovid19(request)

            If IsNothing(response) Then
                ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "rezervace, registrace, očkování", "Z&pět", True)
                Exit Sub
            End If

            ' Exit Sub inside the loop means only the first error is shown; the Finally block
            ' still runs.
            If Not IsNothing(response.Errors) Then
                For Each erritem In response.Errors
                    ClassFce.ErrFrm(erritem.Message, "", "", "rezervace, registrace, očkování", "Z&pět", True)
                    Exit Sub
                Next
            End If
            ' An empty result set shows an information message instead of an error form.
            If response.Count = 0 Then
                ClassFce.MsgFrm("Zadaným podmínkám neodpovídá žádný pacient.", "", "", "rezervace, registrace, očkování", "&OK", True)
                Exit Sub
            End If

            '--- naplnění gridu s vyhledanými pacienty ---
            Dim dt As New DataTable
            dt.Columns.AddRange(New DataColumn() {New DataColumn("Id", GetType(Integer)),
                                                  New DataColumn("RČ", GetType(String)),
                                                  New DataColumn("Datum nar", GetType(DateTime)),
                                                  New DataColumn("Příjmení", GetType(String)),
                                                  New DataColumn("Jméno", GetType(String)),
                                                  New DataColumn("Id pacienta", GetType(String)),
                                                  New DataColumn("Občanství", GetType(String)),
                                                  New DataColumn("Registrace", GetType(String)),
                                                  New DataColumn("Rezervace", GetType(String)),
                                                  New DataColumn("Očkování", GetType(String)),
                                                  New DataColumn("Očkovací seznam", GetType(String))})
            ' Id is numbered by the table itself: passing Nothing for it in Rows.Add gives 1, 2, 3
            ' in the order rows are added.
            dt.Columns(0).AutoIncrement = True
            dt.Columns(0).AutoIncrementSeed = 1
            dt.Columns(0).AutoIncrementStep = 1
            For Each vb As Vakcinace.NacistMojePacientyOckovaniCovid19Item In response
                ' Null items are skipped, so Id counts only rows actually added.
                If Not IsNothing(vb) Then
                    With vb
                        ' IIf evaluates both branches before choosing. The birth date is stored
                        ' only when Platne_Datum accepts its dd.MM.yyyy text, otherwise the cell
                        ' gets Nothing. An empty citizenship code shows as "Nedef.".
                        dt.Rows.Add(Nothing,
                                    DoplnLomitko(.CisloPojistence),
                                    IIf(Platne_Datum(.DatumNarozeni.ToString("dd.MM.yyyy"), False, "01.01.1900"), .DatumNarozeni, Nothing),
                                    .Prijmeni.ToUpperInvariant,
                                    .Jmeno.PrvniVelke,
                                    .PacientId,
                                    IIf(Je_Text(.ZemeObcanstviKod), .ZemeObcanstviKod, "Nedef."),
                                    .RegistraceOckovani.BoolStr,
                                    .RezervaceOckovani.BoolStr,
                                    .Ockovani.BoolStr,
                                    .NaOckovacimSeznamu.BoolStr)
                    End With
                End If
            Next

            ' optR is Nothing and the four parameter objects are fresh, unfilled instances; the
            ' grid's rows come only from dt, bound below.
            Dim optR As Entity.Vakcinace.NacistMojeOckovaniResponse = Nothing
            Dim pPar As TypNacistVypisProvedenehoOckovaniVstup : pPar = New TypNacistVypisProvedenehoOckovaniVstup
            Dim tPar As ClassIsin.TypNacistDavkyPacientaVstup : tPar = New ClassIsin.TypNacistDavkyPacientaVstup
            Dim pAcc As ClassDekl.TypPristupoveUdaje : pAcc = New ClassDekl.TypPristupoveUdaje
            Dim pOck As ClassDekl.TypPacientEOckovani : pOck = New ClassDekl.TypPacientEOckovani
            Dim FrmIsinDgv = New FormIsinDgv(optR, pPar, tPar, pAcc, pOck, _nrzp, _pcz, 3)
            With FrmIsinDgv
                .Text = "ISIN - přehled rezervací, registrací a očkování pacientů - počet: "
                ' Binding to DefaultView makes sorting and filtering in the grid act on the view
                ' and leaves dt itself unchanged.
                .Dgv.DataSource = dt.DefaultView
                ' Index 2 is the "Datum nar" column, the third one added to dt; the format hides
                ' the time part.
                .Dgv.Columns(2).DefaultCellStyle.Format = "dd.MM.yyyy"
            End With
            FrmIsinDgv.FormInit()
            ClassFce.GFormCekej_Close()
            Application.DoEvents()
            ' ShowDialog blocks until the grid window closes, so the buttons stay disabled until
            ' then because Finally runs only afterwards.
            FrmIsinDgv.ShowDialog()
            FrmIsinDgv = Nothing

        Catch ex As Exception
            ' The error is always logged; a message box appears only when GlobalParams.HlaAll is
            ' True.
            Logger.Error(ex)
            ClassFce.GFormCekej_Close()
            If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacist_Moje_Pacienty_Ockovani_Covid19")
        Finally
            ClassFce.GFormCekej_Close()
            Button_Enabled()
        End Try

    End Sub

    ''' <summary>
    ''' A second guard around the load; the load method already catches its own exceptions, so this
    ''' catch is reached only by errors outside it.
    ''' </summary>
    Private Sub ButPrehledRezRegOck_Click(sender As Object, e As EventArgs) Handles ButPrehledRezRegOck.Click
        Try
            Nacist_Moje_Pacienty_Ockovani_Covid19()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButPrehledRezRegOck_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Digits and control keys such as Backspace pass. Any other key is swallowed and a ding plays
    ''' without blocking the input.
    ''' </summary>
    Private Sub Txt_Jen_Cislice(sender As Object, e As KeyPressEventArgs) Handles Txt_MaxPocZaz.KeyPress, Txt_VynechPocZaz.KeyPress
        If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar)) Then
            e.Handled = True
            My.Computer.Audio.Play(My.Resources.Ding, AudioPlayMode.Background)
        End If
    End Sub
#End Region

#Region "Části žádanky o COVID test"
    ''' <summary>
    ''' Indent of a report line; the label and value follow on the same line.
    ''' </summary>
    Private Sub AppMezery(pocet As Integer)
        ' Uses the plain black 9-point font, so the indent carries no colour of its own before the
        ' blue label.
        _frmRtb.Rtb.AppendText(Space(pocet), _cBlack, _fnt9, Nothing)
    End Sub

    ''' <summary>
    ''' One sub-line "label: value" of a request, written only when the value holds text.
    ''' </summary>
    Private Sub Radek_Rtb(popis As String, hodnota As String)
        ' An empty value prints nothing, not even its label, so absent fields leave no gaps in the
        ' report.
        If Not Je_Text(hodnota) Then Exit Sub
        AppMezery(2)
        ' Eleven leading spaces put sub-lines deeper than their heading, then PadRight makes a
        ' value column. E.g. "IČO" becomes "           IČO:" (15 characters) before padding to
        ' PRight. A longer label is not cut.
        _frmRtb.Rtb.AppendText(("           " & popis & ":").PadRight(PRight), _cBlue, _fnt9B, Nothing)
        _frmRtb.Rtb.AppendText(MyStr(hodnota, True), _cBlack, _fnt9, "")
    End Sub

    ''' <summary>
    ''' Writes a heading line "nadpis: name", then IČO, PČZ and confirmation-date sub-lines, each
    ''' left out when empty.
    ''' </summary>
    Private Sub Misto_Rtb(nadpis As String, datumPotvrzeniText As String, ico As String, pcz As String, nazev As String)
        AppMezery(2)
        _frmRtb.Rtb.AppendText((nadpis & ":").PadRight(PRight), _cBlue, _fnt9B, Nothing)
        _frmRtb.Rtb.AppendText(MyStr(nazev, True), _cBlack, _fnt9, "")
        Radek_Rtb("IČO", ico)
        Radek_Rtb("PČZ", pcz)
        Radek_Rtb("datum potvrzení", datumPotvrzeniText)
    End Sub

    Private Sub Odbery_Rtb(odbery As List(Of Odbery))
        Try
            ' Null entries are skipped. An exception on one item ends the loop, so later places
            ' are not written; a Nothing list also goes to Catch.
            For Each item In odbery.Where(Function(o) o IsNot Nothing)
                Misto_Rtb("Odběrné místo", item.DatumPotvrzeniText, item.Ico, item.Pcz, item.Nazev)
            Next
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Odbery_Rtb")
        End Try
    End Sub

    Private Sub Laboratore_Rtb(laboratore As List(Of Laboratore))
        Try
            ' Same flow as Odbery_Rtb, only under the heading "Laboratoř".
            For Each item In laboratore.Where(Function(o) o IsNot Nothing)
                Misto_Rtb("Laboratoř", item.DatumPotvrzeniText, item.Ico, item.Pcz, item.Nazev)
            Next
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Laboratore_Rtb")
        End Try
    End Sub

    Private Sub Vysledky_Rtb(vysledky As List(Of Vysledky))
        Try
            For Each item In vysledky.Where(Function(o) o IsNot Nothing)
                With item
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Výsledek - laboratoř:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(.Laborator, True), _cBlack, _fnt9, "")
                    Radek_Rtb("laboratoř jiná", .LaboratorJina)
                    ' A nullable date is written only when present, as dd.MM.yyyy. Its text
                    ' variant on the next line is checked separately, so both may appear.
                    If Not IsNothing(.DatumOdberu) Then Radek_Rtb("datum odběru", CType(.DatumOdberu, Date).ToString("dd.MM.yyyy"))
                    Radek_Rtb("datum odběru text", .DatumOdberuText)
                    If Not IsNothing(.DatumVysledku) Then Radek_Rtb("datum výsledku", CType(.DatumVysledku, Date).ToString("dd.MM.yyyy"))
                    Radek_Rtb("datum výsledku text", .DatumVysledkuText)
                    Radek_Rtb("název metody", .MetodaNazev)
                    Radek_Rtb("jiná metoda", .MetodaJina)
                    Radek_Rtb("upřesnění metody název", .MetodaUpresneniNazev)
                    Radek_Rtb("materiál název", .MaterialNazev)
                    Radek_Rtb("materiál jiný", .MaterialJiny)
                    Radek_Rtb("výsledek Inter název", .VysledekInterNazev)
                    Radek_Rtb("výsledek", .Vysledek)
                    Radek_Rtb("agens název", .AgensNazev)
                    Radek_Rtb("agens jiné", .AgensJine)
                    Radek_Rtb("typizace", .Typizace)
                    Radek_Rtb("další upřesnění", .DalsiUpresneni)
                    Radek_Rtb("sekvenace", .Sekvenace)
                    ' Boolean flags pass through BoolStr first, so Radek_Rtb's text check decides
                    ' whether they are written.
                    Radek_Rtb("kontrolní", .Kontrolni.BoolStr)
                    Radek_Rtb("igA název", .IgANazev)
                    Radek_Rtb("igG název", .IgGNazev)
                    Radek_Rtb("igM název", .IgMNazev)
                    Radek_Rtb("konfirmace", .Konfirmace.BoolStr)
                    Radek_Rtb("konfirmace RPT", .KonfirmaceRPT)
                End With
            Next
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vysledky_Rtb")
        End Try
    End Sub
#End Region

End Class
End Namespace
