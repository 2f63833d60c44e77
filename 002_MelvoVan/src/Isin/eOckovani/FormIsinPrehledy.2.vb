' Holds the identifiers passed to the constructor, fills the filter controls from GSet with
' fallback values, and lays out four group frames based on the client width. On load the window
' bounds come from Cti_Poz and the height is capped. Shown reruns the layout once the form is
' visible. Errors while filling are logged and, when GlobalParams.HlaAll is set, also shown in a
' message box.
Imports NLog
Imports RestSharp
Imports MelvoVan.Common

Namespace Isin.eOckovani
Partial Public Class FormIsinPrehledy
    Inherits System.Windows.Forms.Form

    Private _cBlue As Color = Color.Navy
    Private _cBlack As Color = Color.Black
    Private _cRed As Color = Color.Red
    Private _cGreen As Color = Color.Green

    Private _strpeni As String = "Strpení, probíhá načítání přehledu ..."

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist. The five values are
    ''' then stored in fields declared in the other part of this partial class.
    ''' </summary>
    Sub New(ByVal pri As String, ByVal jme As String, ByVal nrzp As String, ByVal pcz As String, ByVal idPacIsin As String)
        InitializeComponent()              ' inicializace komponent 
        _pri = pri
        _jme = jme
        _nrzp = nrzp
        _pcz = pcz
        _idPacIsin = idPacIsin

    End Sub

    Private Sub Naplneni_Demodialogu()
        Try
            With GSet
                'Defaultní výpis datumu od Přehledu Očkován
                If Platne_Datum(.DatPrehOckOd, False, "01.01.2020") Then
                    DtpDatPrehOckOd.Value = Convert.ToDateTime(.DatPrehOckOd)
                Else
                    DtpDatPrehOckOd.Value = New Date(2020, 1, 1)
                End If
                'Defaultní výpis datumu do  Přehledu Očkován
                If Platne_Datum(.DatPrehOckDo, False, DtpDatPrehOckOd.Text) Then
                    DtpDatPrehOckDo.Value = Convert.ToDateTime(.DatPrehOckDo)
                Else
                    DtpDatPrehOckDo.Value = Date.Today
                End If
                'Defaultní výpis datumu od Plánovaná očkování
                If Platne_Datum(.DatPlanOckOd, False, "01.01.2020") Then
                    DtpDatPlanOckOd.Value = Convert.ToDateTime(.DatPlanOckOd)
                Else
                    DtpDatPlanOckOd.Value = New Date(2020, 1, 1)
                End If
                'Defaultní výpis datumu do  Plánovaná očkování
                If Platne_Datum(.DatPlanOckDo, False, DtpDatPlanOckOd.Text) Then
                    DtpDatPlanOckDo.Value = Convert.ToDateTime(.DatPlanOckDo)
                Else
                    DtpDatPlanOckDo.Value = Date.Today
                End If
                'Defaultní checkboxy Plánované očkování - bez výrazeni a bez datumu 
                ChkPlanOckVyrazeni.Checked = .PlanOckVyrazeni
                ChkPlanOckBezDatumu.Checked = .PlanOckBezDatumu
                'Sekce COVID testů zastavena
                RadSeznamZadanek.Checked = False
                RadSeznamLabVysledku.Checked = False
                RadSeznamKaranten.Checked = False
                RadSeznamIzolaci.Checked = False
                If .SeznamCovidTesty = 1 Then
                    RadSeznamZadanek.Checked = True
                ElseIf .SeznamCovidTesty = 2 Then
                    RadSeznamLabVysledku.Checked = True
                ElseIf .SeznamCovidTesty = 3 Then
                    RadSeznamKaranten.Checked = True
                ElseIf .SeznamCovidTesty = 4 Then
                    RadSeznamIzolaci.Checked = True
                Else
                    RadSeznamZadanek.Checked = True
                End If
                'Defaultní výpis datumu od Rezervace registrace  Očkován
                If Platne_Datum(.DatNarOd, False, "01.01.1900") Then
                    DtpDatNarOd.Value = Convert.ToDateTime(.DatNarOd)
                Else
                    DtpDatNarOd.Value = New Date(1900, 1, 1)
                End If
                'Defaultní výpis datumu do  Rezervace registrace  Očkován
                If Platne_Datum(.DatNarDo, False, DtpDatNarOd.Text) Then
                    DtpDatNarDo.Value = Convert.ToDateTime(.DatNarDo)
                Else
                    DtpDatNarDo.Value = Date.Today
                End If
                Txt_MaxPocZaz.Text = .MaxPocZaz.ToString
                ' The skip count always restarts at "0", while the maximum count comes from the
                ' settings.
                Txt_VynechPocZaz.Text = "0"
                ' IIf evaluates both branches and returns Object. Values 0, 1 and 2 map to
                ' CheckState Unchecked, Checked and Indeterminate. Any value outside that range,
                ' for example -1 or 5, becomes 2 (Indeterminate).
                ChkJeRegistrovan.CheckState = IIf(.JeRegistrovan >= 0 And .JeRegistrovan <= 2, .JeRegistrovan, 2)
                ChkJeRezervovan.CheckState = IIf(.JeRezervovan >= 0 And .JeRezervovan <= 2, .JeRezervovan, 2)
                ChkJeNaOckovacimSeznamu.CheckState = IIf(.JeNaOckovacimSeznamu >= 0 And .JeNaOckovacimSeznamu <= 2, .JeNaOckovacimSeznamu, 2)

                'Defautní výpis celkového stavu očkování 
                Dim polozkaColec() As String = {"", "Vse", "BezOckovani", "Probihajici", "Dokoncene"}
                ' Clearing before adding keeps repeated calls from duplicating the entries.
                Cmb_DleStavuOckovani.Items.Clear()
                For Each polozka As String In polozkaColec
                    Cmb_DleStavuOckovani.Items.Add(polozka)
                Next
                If Cmb_DleStavuOckovani.Items.Count > 0 Then
                    ' The list always has five entries, so stored indexes 0–4 are used directly.
                    ' For example, 3 selects "Probihajici". Anything else selects index 0, the
                    ' empty entry.
                    Cmb_DleStavuOckovani.SelectedIndex = IIf(.DleStavuOckovani >= 0 And .DleStavuOckovani <= Cmb_DleStavuOckovani.Items.Count - 1, .DleStavuOckovani, 0)
                End If
                ChkRezRegOckBezDatumu.Checked = .RezRegOckBezDatumu
            End With
        Catch ex As Exception                      'chyba
            ' The exception is logged and not rethrown, so controls set before the failure keep
            ' their new values.
            Logger.Error(ex)
            If GlobalParams.HlaAll Then
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Naplneni_Demodialogu")
            End If
        End Try
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    Private Sub FormIsinPrehledy_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each SetBounds reads bounds set by the call before it, so the order matters. With a
        ' client width of 935, the left frames are 467 wide and stacked at tops 6, 88 and 230,
        ' with heights 80, 140 and 120. The right frame starts at x 479, is 450 wide and 252 high,
        ' which is 30 beyond the bottom of the second frame.
        FrmPrehledOckovanych.SetBounds(5, 6, Me.ClientSize.Width \ 2, 80)        'Levá horní naplněna
        FrmPrehledPlanovanychOckovani.SetBounds(FrmPrehledOckovanych.Left, FrmPrehledOckovanych.Top + FrmPrehledOckovanych.Height + 2, FrmPrehledOckovanych.Width, 40 + 100)  'Levá dolní naplněna
        FrmPrehledCovidTestu.SetBounds(FrmPrehledOckovanych.Left, FrmPrehledPlanovanychOckovani.Top + FrmPrehledPlanovanychOckovani.Height + 2, FrmPrehledOckovanych.Width, 120)
        FrmPrehledRezRegOck.SetBounds(FrmPrehledOckovanych.Left + FrmPrehledOckovanych.Width + 7, FrmPrehledOckovanych.Top, Me.ClientSize.Width - FrmPrehledOckovanych.Left - FrmPrehledOckovanych.Width - 13, (FrmPrehledPlanovanychOckovani.Top + FrmPrehledPlanovanychOckovani.Height - FrmPrehledOckovanych.Top) + 30) 'Pravá dolní naplněna
    End Sub

    Private Sub FormIsinPrehledy_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown reruns the layout using the final client size. DoEvents then processes pending
        ' messages, such as repaints.
        FormIsinPrehledy_Resize(sender, e)
        Application.DoEvents()
    End Sub

    Private Sub FormIsinPrehledy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim poziceOkna As TypPoziceOkna
        ' 395 is passed to Cti_Poz as the height argument, and 935 as the width.
        Dim maxVyska = 370 + 25
        Call Cti_Poz(Me.Name, poziceOkna, 800 + 135, maxVyska, Me.MinimumSize, Me.MaximumSize)
        Me.SetBounds(poziceOkna.Left, poziceOkna.Top, poziceOkna.Width, poziceOkna.Height)
        ' The maximum height is fixed at 395 after positioning, while the existing maximum width
        ' is kept.
        Me.MaximumSize = New System.Drawing.Size(Me.MaximumSize.Width, maxVyska)
    End Sub
End Class
End Namespace
