' Writes a list of requisitions of type Entity.CovidTesty.SeznamZadanek into the shared rich-text
' box _frmRtb.Rtb as a readable report. It prints a count header, then for each requisition a
' numbered heading and one label/value line for each field that holds a value. The nested
' collections Odbery, Laboratore and Vysledky go to Odbery_Rtb, Laboratore_Rtb and Vysledky_Rtb,
' and their output lands in the middle of each requisition. Everything is appended in code order,
' so the on-screen order matches the order of the blocks below. The method draws on form state it
' does not own: _frmRtb, the colour and font fields, PRight, HlaAll and Logger.
Option Strict Off
Imports MelvoVan.Common
Imports MelvoVan.Extensions
Imports System.Data.SqlClient
Imports MelvoVan.IsinWcfClenove
Imports MelvoVan.IsinWcfZiskaniZadanekODetail
Imports NLog
Imports RestSharp
Imports helper = MelvoVan.Rest.Helper

Namespace Isin.eOckovani
Partial Public Class FormIsinPrehledy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only appends and contains no clearing step, so any earlier text in the box stays above the
    ''' report. An empty list prints just the header with count 0. A Nothing list fails on .Count
    ''' and goes straight to the Catch, so nothing is written.
    ''' </summary>
    Private Sub SeznamZadanek_Rtb(seznamZadanek As List(Of Entity.CovidTesty.SeznamZadanek))


        ' Starts at 0 and is raised before each heading is printed, so headings are numbered from
        ' 1 in list order.
        Dim iRadek As Integer

        ' One Try covers the whole loop. An exception on any requisition stops all the ones after
        ' it, but text already appended stays in the box, leaving a partial report.
        Try
            'Hlavicka
            AppMezery(2)

            ' Only the label is uppercased, and the count follows it. For a list of three items
            ' the header reads "POČET ŽÁDANEK: 3".
            _frmRtb.Rtb.AppendText("Počet žádanek: ".ToUpperInvariant() & seznamZadanek.Count.ToString(), _cRed, _fnt13Bu, "")

            'radky
            For Each itm As Entity.CovidTesty.SeznamZadanek In seznamZadanek
                Dim itmt = itm
                iRadek += 1

                ' Each requisition begins with a line break so its heading does not run on from
                ' the previous content.
                _frmRtb.Rtb.AppendText(vbCrLf)

                'radek prehledy
                AppMezery(2)
                _frmRtb.Rtb.AppendText(MyStr(iRadek, True) & ". žádanka", _cGreen, _fnt11Bu, "")

                ' Every field block below follows one pattern: a gate (Je_Text for strings, a
                ' Nothing check for nullable values), a call to AppMezery(2), then the label in
                ' blue bold and the value in black. The label is padded to PRight characters so
                ' the values line up. PadRight never truncates, so a label already PRight
                ' characters or longer gets no padding and its value follows it directly.
                If Je_Text(itmt.OrdinaceIcp) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("IČP ordinace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.OrdinaceIcp, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.OrdinaceEmail) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Email ordinace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.OrdinaceEmail, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.OrdinaceTelefon) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Telefon ordinace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.OrdinaceTelefon, True), _cBlack, _fnt9, "")
                End If
                ' The nullable date is printed only when it has a value. In the custom format
                ' "dd.MM.yyyy" the dots are literal, so the output always has a two-digit day and
                ' month separated by dots, whatever the culture.
                If itmt.ProvestOdberNejdrive IsNot Nothing Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Odběr provést nejdříve".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.ProvestOdberNejdrive.Value.ToString("dd.MM.yyyy"), True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.Indikace) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Indikace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.Indikace, True), _cBlack, _fnt9, "")
                End If
                ' Unlike the symptom flags further down, this flag is printed whenever it is not
                ' Nothing. A False value therefore appears too, rendered by BoolStr.
                If Not IsNothing(itmt.KlinickyZavaznyStav) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Klinicky závažný stav:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(BoolStr(itmt.KlinickyZavaznyStav), _cBlack, _fnt9, "")
                End If
                ' The patient fields that follow have labels starting with spaces so they read as
                ' sub-lines of this one. Each is gated on its own, so if the first name is
                ' missing, the indented lines still appear without their lead line.
                If Je_Text(itmt.TestovanyJmeno) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Pacient jméno:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyJmeno, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyPrijmeni) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        příjmení:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyPrijmeni, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyCisloPojistence) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        číslo pojištěnce:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyCisloPojistence, True), _cBlack, _fnt9, "")
                End If
                If itmt.TestovanyDatumNarozeni IsNot Nothing Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        datum narození:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    ' The formatted birth date is appended directly, without going through MyStr
                    ' as most other values do.
                    _frmRtb.Rtb.AppendText(itmt.TestovanyDatumNarozeni.Value.ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyPsc) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        PSČ:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyPsc, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyMesto) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        město:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyMesto, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyUlice) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        ulice:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyUlice, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyTelefon) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        telefon:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyTelefon, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyEmail) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("        email:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyEmail, True), _cBlack, _fnt9, "")
                End If
                ' Symptom flags are shown only when they are True. Both Nothing and False skip the
                ' block, so BoolStr is only ever called here with True. The same rule applies to
                ' each Symptom... block that follows.
                If Not IsNothing(itmt.SymptomKasel) Then
                    If itmt.SymptomKasel Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – kašel:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(BoolStr(itmt.SymptomKasel), _cBlack, _fnt9, "")
                    End If
                End If
                If Not IsNothing(itmt.SymptomBolestSvaluKloubuZimnice) Then
                    If itmt.SymptomBolestSvaluKloubuZimnice Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – bolest svalů,kloubů,zimnice:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(BoolStr(itmt.SymptomBolestSvaluKloubuZimnice), _cBlack, _fnt9, "")
                    End If
                End If
                If Not IsNothing(itmt.SymptomPrujemZvraceni) Then
                    If itmt.SymptomPrujemZvraceni Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – průjem,zvracení:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(BoolStr(itmt.SymptomPrujemZvraceni), _cBlack, _fnt9, "")
                    End If
                End If
                If Not IsNothing(itmt.SymptomTeplota) Then
                    If itmt.SymptomTeplota Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – teplota:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(BoolStr(itmt.SymptomTeplota), _cBlack, _fnt9, "")
                    End If
                End If
                If Not IsNothing(itmt.SymptomZtrataChutiCichu) Then
                    If itmt.SymptomZtrataChutiCichu Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – ztráta chuti a čichu:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(BoolStr(itmt.SymptomZtrataChutiCichu), _cBlack, _fnt9, "")
                    End If
                End If
                If Not IsNothing(itmt.SymptomJine) Then
                    If itmt.SymptomJine Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – jiné:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(BoolStr(itmt.SymptomJine), _cBlack, _fnt9, "")
                    End If
                End If
                If Je_Text(itmt.JineSymptomyPopis) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Symptom – jiné(popis):".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.JineSymptomyPopis, True), _cBlack, _fnt9, "")
                End If
                ' The "00.0" format keeps at least two integer digits and rounds to one decimal.
                ' For example, 37 becomes "37.0" and 5.6 becomes "05.6". The "." stands for the
                ' current culture's decimal separator, so a comma appears under a culture that
                ' uses one.
                If itmt.NejvyssiNamerenaTeplota IsNot Nothing Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Nejvyšší naměřená teplota:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(itmt.NejvyssiNamerenaTeplota.Value.ToString("00.0"), _cBlack, _fnt9, "")
                End If
                If Not IsNothing(itmt.PrvniSymptomyDatum) Then
                    ' The date is printed only when Platne_Datum accepts its "dd.MM.yyyy" text
                    ' with the arguments False and "01.01.2020". The same formatted string is used
                    ' for the check and for the display.
                    If Platne_Datum(itmt.PrvniSymptomyDatum.ToString("dd.MM.yyyy"), False, "01.01.2020") Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – první symptomy se objevily dne:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(itmt.PrvniSymptomyDatum.ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                    End If
                End If
                ' Follows the same rule as the other symptom flags: this line appears only when
                ' the flag is True.
                If Not IsNothing(itmt.SymptomZadne) Then
                    If itmt.SymptomZadne Then
                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Symptom – žádné:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(BoolStr(itmt.SymptomZadne), _cBlack, _fnt9, "")
                    End If
                End If
                If Je_Text(itmt.CisloKartyPasazera) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Číslo karty pasažéra:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.CisloKartyPasazera, True), _cBlack, _fnt9, "")
                End If

                ' Nationality and insurer are each shown as two independent lines, one for the
                ' code and one for the name. Either line can appear without the other.
                If Je_Text(itmt.TestovanyNarodnostKod) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Státní příslušnosti pacienta kód:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyNarodnostKod, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyNarodnostNazev) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Státní příslušnosti pacienta textově:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyNarodnostNazev, True), _cBlack, _fnt9, "")
                End If

                If Je_Text(itmt.TestovanyZdravotniPojistovnaKod) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Zdravotní pojišťovna pacienta kód:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyZdravotniPojistovnaKod, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.TestovanyZdravotniPojistovnaNazev) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Zdravotní pojišťovna pacienta název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyZdravotniPojistovnaNazev, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.Cislo) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Jednoznačné číslo žádanky:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.Cislo, True), _cBlack, _fnt9, "")
                End If
                ' Prints one "Název testu:" line per non-empty name, so the label repeats for
                ' several tests. A Nothing collection is skipped, and an empty one prints nothing.
                If Not IsNothing(itmt.TypyTestuNazvy) Then
                    For Each typTestuNazvy As String In itmt.TypyTestuNazvy
                        If Je_Text(typTestuNazvy) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Název testu:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(typTestuNazvy, True), _cBlack, _fnt9, "")
                        End If
                    Next
                End If
                ' Shown whenever it is not Nothing, the same as KlinickyZavaznyStav, so False is
                ' printed as well.
                If Not IsNothing(itmt.HradiKhs) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Hradí krajská hygienická stanice:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(BoolStr(itmt.HradiKhs), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.RizikovePovolaniNazev) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Rizikové povolání:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.RizikovePovolaniNazev, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.VyrobceTestuNazev) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Výrobce testu - název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.VyrobceTestuNazev, True), _cBlack, _fnt9, "")
                End If

                ' Stav and StavText are gated separately, so both lines can appear together, one
                ' after the other.
                If Je_Text(itmt.Stav) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Stav žádanky:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.Stav, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.StavText) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Stav žádanky slovem:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.StavText, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.PreferovaneZadankyOdberneMistoNazev) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Preferované odběrné místo:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.PreferovaneZadankyOdberneMistoNazev, True), _cBlack, _fnt9, "")
                End If

                ' The nested sections are written at this point in the report, after the preferred
                ' collection site and before the POCT fields. Any exception these calls let escape
                ' reaches the Catch below and ends the loop for all remaining requisitions.
                If Not IsNothing(itmt.Odbery) Then Call Odbery_Rtb(itmt.Odbery)

                If Not IsNothing(itmt.Laboratore) Then Call Laboratore_Rtb(itmt.Laboratore)

                If Not IsNothing(itmt.Vysledky) Then Call Vysledky_Rtb(itmt.Vysledky)

                ' These fields come after the nested sections, so they print below the sample,
                ' laboratory and result output of the same requisition.
                If Je_Text(itmt.TypPoctTestu) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Typ Poct testu:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TypPoctTestu, True), _cBlack, _fnt9, "")
                End If

                If Je_Text(itmt.TestovanyRobVysledek) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Testovaný Rob výsledek:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.TestovanyRobVysledek, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.VysledekPoctText) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Výsledek Poct text:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.VysledekPoctText, True), _cBlack, _fnt9, "")
                End If
                If Je_Text(itmt.PrioritizaceOdberuText) Then
                    AppMezery(2)
                    _frmRtb.Rtb.AppendText("Prioritizace odběru text:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                    _frmRtb.Rtb.AppendText(MyStr(itmt.PrioritizaceOdberuText, True), _cBlack, _fnt9, "")
                End If
            Next

        Catch ex As Exception
            ' The full exception is logged every time. The message box, captioned with the method
            ' name, appears only when HlaAll is true. Nothing is rethrown, so the caller sees a
            ' normal return even when the report stopped partway.
            Logger.Error(ex)
            If HlaAll Then MsgBox(ex.Message, vbCritical, "SeznamZadanek_Rtb")
        End Try

    End Sub

End Class
End Namespace
