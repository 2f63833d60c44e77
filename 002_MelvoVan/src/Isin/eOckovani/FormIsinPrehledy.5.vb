' Renders three lists of records (laboratory results, ordered quarantines and isolations) as
' formatted text in the rich text box of the shared _frmRtb form, and creates and releases the
' Courier New fonts used for that text. Each render method writes an uppercase red count heading,
' then a numbered green header for every non-null item, then label/value lines: a blue bold label
' padded to PRight, followed by a black regular value. Some fields are written every time, while
' optional ones are written only when Je_Text accepts them or when they are not Nothing. The
' render methods use the font fields that NewFonts fills, so NewFonts belongs before any rendering
' and DisposeFonts after it. Each method catches its own exceptions, logs them and shows a message
' box only when GlobalParams.HlaAll is set, so a failure leaves whatever text was already
' appended.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Extensions.Extension
Imports MelvoVan.Isin.Entity.Covid
Imports MelvoVan.Isin.Entity.CovidTesty

Namespace Isin.eOckovani

    Partial Public Class FormIsinPrehledy
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Appends one block per laboratory result after a count heading. The heading uses Count of
        ''' the whole list, including Nothing entries, while i numbers only the items actually
        ''' shown. For example, a list of three with one Nothing entry gets the heading 3 but items
        ''' numbered 1 and 2.
        ''' </summary>
        Private Sub SeznamLaboratornichVysledku_Rtb(seznamLaboratornichVysledku As List(Of SeznamLaboratornichVysledku))
            Dim i As Integer = 0

            ' Every exception in the loop ends up in the Catch, including the one raised when the
            ' list itself is Nothing and Count is read, so rendering stops partway through and the
            ' text appended so far stays in the box.
            Try
                AppMezery(2)
                ' Only the label literal is uppercased by ToUpperInvariant; the count is
                ' concatenated afterwards as plain digits.
                _frmRtb.Rtb.AppendText(("Počet laboratorních výsledků: ").ToUpperInvariant & seznamLaboratornichVysledku.Count.ToString, _cRed, _fnt13Bu, "")

                For Each item In seznamLaboratornichVysledku
                    ' Null entries are skipped before i is incremented, so they leave no gap in
                    ' the numbering.
                    If IsNothing(item) Then
                        Continue For
                    End If

                    With item
                        i += 1

                        ' The line break starts each item's block on a fresh line after the
                        ' heading or after the previous item's last value.
                        _frmRtb.Rtb.AppendText(vbCrLf)

                        AppMezery(2)
                        _frmRtb.Rtb.AppendText(MyStr(i, True) & ". výsledek", _cGreen, _fnt11Bu, "")

                        AppMezery(2)
                        ' PadRight pads the label to PRight characters so that, with the
                        ' monospaced Courier New fonts, the values line up in one column. PadRight
                        ' never truncates, so a label of PRight characters or more pushes its
                        ' value to the right. The following labels start with spaces so they sit
                        ' indented under this first one.
                        _frmRtb.Rtb.AppendText("Výsledek - laboratoř:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        ' The laboratory line is written for every item, even when the value is
                        ' empty; every later line in this block is optional.
                        _frmRtb.Rtb.AppendText(MyStr(.Laborator, True), _cBlack, _fnt9, "")

                        ' From here on, each text field gets a line only when Je_Text accepts it,
                        ' so empty fields leave no blank label.
                        If Je_Text(.LaboratorJina) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           laboratoř jiná:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.LaboratorJina, True), _cBlack, _fnt9, "")
                        End If

                        ' Dates are checked with IsNothing, converted with CType to Date and
                        ' formatted as two-digit day, two-digit month and four-digit year
                        ' separated by dots, independent of the current culture's date pattern.
                        If Not IsNothing(.DatumOdberu) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           datum odběru:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.DatumOdberu, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        ' The free-text form of the collection date is checked separately from the
                        ' typed date, so an item can show both, either one or neither.
                        If Je_Text(.DatumOdberuText) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           datum odběru text:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.DatumOdberuText, True), _cBlack, _fnt9, "")
                        End If

                        ' Same pattern as the collection date: the typed result date and its text
                        ' form below are independent lines.
                        If Not IsNothing(.DatumVysledku) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           datum výsledku:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.DatumVysledku, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.DatumVysledkuText) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           datum výsledku text:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.DatumVysledkuText, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.MetodaNazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           název metody:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.MetodaNazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.MetodaJina) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           jiná metoda:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.MetodaJina, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.MetodaUpresneniNazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           upřesnění metody název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.MetodaUpresneniNazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.MaterialNazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           materiál název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.MaterialNazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.MaterialJiny) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           materiál jiný:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.MaterialJiny, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.VysledekInterNazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           výsledek Inter název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.VysledekInterNazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.Vysledek) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           výsledek:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.Vysledek, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.AgensNazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           agens název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.AgensNazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.AgensJine) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           agens jiné:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.AgensJine, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.Typizace) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           typizace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.Typizace, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.DalsiUpresneni) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           další upřesnění:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.DalsiUpresneni, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.Sekvenace) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           sekvenace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.Sekvenace, True), _cBlack, _fnt9, "")
                        End If

                        ' This flag is gated by IsNothing rather than Je_Text, and its value is
                        ' written through the BoolStr extension instead of MyStr.
                        If Not IsNothing(.Kontrolni) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           kontrolní:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(.Kontrolni.BoolStr, _cBlack, _fnt9, "")
                        End If


                        If Je_Text(.IgANazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           igA název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.IgANazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.IgGNazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           igG název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.IgGNazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.IgMNazev) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           igM název:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.IgMNazev, True), _cBlack, _fnt9, "")
                        End If

                        ' Same pattern as the control flag: an IsNothing check, then the text
                        ' produced by BoolStr.
                        If Not IsNothing(.Konfirmace) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           konfirmace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(.Konfirmace.BoolStr, _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.KonfirmaceRpt) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("           konfirmace RPT:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.KonfirmaceRpt, True), _cBlack, _fnt9, "")
                        End If

                    End With
                Next
            Catch ex As Exception
                ' The error is logged first. The message box is conditional and its title is the
                ' method name, which identifies which of the render methods failed.
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "SeznamLaboratornichVysledku_Rtb")
            End Try

        End Sub


        ''' <summary>
        ''' Appends one block per ordered quarantine in the same layout as the laboratory results.
        ''' First name, surname, birth number and the regional hygiene station code are written for
        ''' every item, while the dates, the person who ordered the quarantine, the other address
        ''' and the validity date appear only when present. As with the other lists, the heading
        ''' counts Nothing entries but the numbering does not.
        ''' </summary>
        Private Sub SeznamNarizenychKaranten_Rtb(seznamNarizenychKaranten As List(Of SeznamNarizenychKaranten))
            Dim i As Integer = 0

            Try
                AppMezery(2)
                ' The heading count comes straight from the list's Count, so a Nothing list throws
                ' here and goes to the Catch before anything else is written.
                _frmRtb.Rtb.AppendText(("Počet nařízených karantén: ").ToUpperInvariant & seznamNarizenychKaranten.Count.ToString, _cRed, _fnt13Bu, "")

                For Each item In seznamNarizenychKaranten
                    ' Null entries are skipped without touching i, keeping the numbering
                    ' continuous.
                    If IsNothing(item) Then
                        Continue For
                    End If

                    With item
                        i += 1

                        ' The line break separates this item's block from the heading or the
                        ' previous block.
                        _frmRtb.Rtb.AppendText(vbCrLf)


                        AppMezery(2)
                        _frmRtb.Rtb.AppendText(MyStr(i, True) & ". karanténa", _cGreen, _fnt11Bu, "")

                        AppMezery(2)
                        ' These labels have no leading spaces, unlike the indented sub-labels in
                        ' the laboratory block, so every line of a quarantine starts in the same
                        ' column.
                        _frmRtb.Rtb.AppendText("Jméno:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.Jmeno, True), _cBlack, _fnt9, "")

                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Příjmení:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.Prijmeni, True), _cBlack, _fnt9, "")

                        ' The birth date is optional and is formatted the same way as the other
                        ' dates; the birth number line below is written regardless.
                        If Not IsNothing(.DatumNarozeni) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Datum narození:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.DatumNarozeni, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Rodné číslo:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.RodneCislo, True), _cBlack, _fnt9, "")

                        AppMezery(2)
                        ' All mandatory lines use MyStr on the raw value, so an item without a
                        ' station code still gets the label.
                        _frmRtb.Rtb.AppendText("Krajská hygienická stanice kód:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.KhsKod, True), _cBlack, _fnt9, "")

                        ' The start and end of the quarantine are checked independently, so an
                        ' open-ended quarantine shows only its start.
                        If Not IsNothing(.DatumKarantenyOd) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Začátek karantény:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.DatumKarantenyOd, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        If Not IsNothing(.DatumKarantenyDo) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Konec karantény:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.DatumKarantenyDo, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.KarantenaNarizenaKymNazev) Then
                            AppMezery(2)
                            ' This label is long; if it reaches PRight characters, PadRight adds
                            ' no spaces and the value follows it directly, breaking the column for
                            ' this line only.
                            _frmRtb.Rtb.AppendText("Člověk zodpovědný za nařízení karantény:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.KarantenaNarizenaKymNazev, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.AdresaJinehoPobytu) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Jiná adresa pobytu:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.AdresaJinehoPobytu, True), _cBlack, _fnt9, "")
                        End If

                        ' The validity date is the last optional line and is formatted like the
                        ' other dates.
                        If Not IsNothing(.PlatnostOd) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Platí od:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.PlatnostOd, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                    End With
                Next
            Catch ex As Exception
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "SeznamNarizenychKaranten_Rtb")
            End Try
        End Sub


        ''' <summary>
        ''' Appends one block per isolation in the same layout as the other two lists. The hygiene
        ''' station, request number, birth number, first name and surname are always written, while
        ''' the report date, birth date, isolation start and end, place and note appear only when
        ''' present.
        ''' </summary>
        Private Sub SeznamIzolaci_Rtb(seznamIzolaci As List(Of SeznamIzolaci))
            Dim i As Integer = 0
            Dim oznameni As String = ""

            Try
                AppMezery(2)
                ' The heading count includes Nothing entries, while i below numbers only the items
                ' that are rendered.
                _frmRtb.Rtb.AppendText(("Počet izolací: ").ToUpperInvariant & seznamIzolaci.Count.ToString, _cRed, _fnt13Bu, "")

                For Each item In seznamIzolaci
                    ' Null entries are skipped before i is incremented, so the numbering has no
                    ' gaps.
                    If IsNothing(item) Then
                        Continue For
                    End If

                    With item
                        i += 1

                        _frmRtb.Rtb.AppendText(vbCrLf)


                        AppMezery(2)
                        ' The item header uses the running counter; for the third non-null item it
                        ' reads as 3 followed by the label.
                        _frmRtb.Rtb.AppendText(MyStr(i, True) & ". izolace", _cGreen, _fnt11Bu, "")

                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Krajská hygienická stanice:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        ' The station line comes first and is written even when empty, followed by
                        ' the optional report date.
                        _frmRtb.Rtb.AppendText(MyStr(.Khs, True), _cBlack, _fnt9, "")

                        'datum hlášení
                        If Not IsNothing(.DatumHlaseni) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Datum hlášení:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.DatumHlaseni, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        AppMezery(2)
                        ' The request number is written for every item, between the optional
                        ' report date and the birth number.
                        _frmRtb.Rtb.AppendText("Číslo žádanky:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.CisloZadanky, True), _cBlack, _fnt9, "")


                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Rodné číslo:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.RodneCislo, True), _cBlack, _fnt9, "")

                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Jméno:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.Jmeno, True), _cBlack, _fnt9, "")

                        AppMezery(2)
                        _frmRtb.Rtb.AppendText("Příjmení:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                        _frmRtb.Rtb.AppendText(MyStr(.Prijmeni, True), _cBlack, _fnt9, "")

                        If Not IsNothing(.DatumNarozeni) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Datum narození:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.DatumNarozeni, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If


                        ' The isolation start and end dates are independent checks, so an
                        ' isolation with no end date shows only its start.
                        If Not IsNothing(.IsolaceDatum) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Datum izolace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.IsolaceDatum, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        If Not IsNothing(.IsolaceDatumDo) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Datum ukončení izolace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(CType(.IsolaceDatumDo, Date).ToString("dd.MM.yyyy"), _cBlack, _fnt9, "")
                        End If

                        ' The place and note are free text, so they are gated by Je_Text rather
                        ' than IsNothing.
                        If Je_Text(.IsolaceMistoHodnota) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Místo izolace:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.IsolaceMistoHodnota, True), _cBlack, _fnt9, "")
                        End If

                        If Je_Text(.IsolacePoznamka) Then
                            AppMezery(2)
                            _frmRtb.Rtb.AppendText("Poznámka k izolaci:".PadRight(PRight), _cBlue, _fnt9B, Nothing)
                            _frmRtb.Rtb.AppendText(MyStr(.IsolacePoznamka, True), _cBlack, _fnt9, "")
                        End If

                    End With
                Next
            Catch ex As Exception
                ' This follows the same error path as the other render methods: log, then show a
                ' message box only when HlaAll is set, titled with the method name.
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "SeznamIzolaci_Rtb")
            End Try
        End Sub


        ''' <summary>
        ''' Creates 18 fonts, six sizes from 9 to 14 points in three styles each (regular, bold, and
        ''' bold with underline), and stores them in the form's font fields. All of them are Courier
        ''' New, a monospaced face, which the PadRight column alignment in the render methods
        ''' depends on. Each call assigns fresh instances; releasing them is left to DisposeFonts.
        ''' </summary>
        Private Sub NewFonts()
            Try
                ' The size is given in points because no GraphicsUnit is passed to the Font
                ' constructor.
                _fnt9 = New Font("Courier New", 9, FontStyle.Regular)
                _fnt10 = New Font("Courier New", 10, FontStyle.Regular)
                _fnt11 = New Font("Courier New", 11, FontStyle.Regular)
                _fnt12 = New Font("Courier New", 12, FontStyle.Regular)
                _fnt13 = New Font("Courier New", 13, FontStyle.Regular)
                _fnt14 = New Font("Courier New", 14, FontStyle.Regular)

                ' The bold set; _fnt9B is the style the render methods use for labels.
                _fnt9B = New Font("Courier New", 9, FontStyle.Bold)
                _fnt10B = New Font("Courier New", 10, FontStyle.Bold)
                _fnt11B = New Font("Courier New", 11, FontStyle.Bold)
                _fnt12B = New Font("Courier New", 12, FontStyle.Bold)
                _fnt13B = New Font("Courier New", 13, FontStyle.Bold)
                _fnt14B = New Font("Courier New", 14, FontStyle.Bold)

                ' FontStyle is a flags enum, so Or combines bold and underline into one style. The
                ' 11 and 13 point variants are used for the item headers and list headings.
                _fnt9Bu = New Font("Courier New", 9, FontStyle.Bold Or FontStyle.Underline)
                _fnt10Bu = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
                _fnt11Bu = New Font("Courier New", 11, FontStyle.Bold Or FontStyle.Underline)
                _fnt12Bu = New Font("Courier New", 12, FontStyle.Bold Or FontStyle.Underline)
                _fnt13Bu = New Font("Courier New", 13, FontStyle.Bold Or FontStyle.Underline)
                _fnt14Bu = New Font("Courier New", 14, FontStyle.Bold Or FontStyle.Underline)
            Catch ex As Exception
                ' If one constructor throws, the fields after it keep their previous values,
                ' because the rest of the Try block is skipped.
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "NewFonts")
            End Try
        End Sub


        ''' <summary>
        ''' Releases every font created by NewFonts. The IsNothing guards skip fields that were
        ''' never assigned. The fields still hold their references after Dispose, so NewFonts has to
        ''' run again before any further rendering uses them.
        ''' </summary>
        Private Sub DisposeFonts()
            Try
                ' The disposal order follows the creation order in NewFonts: regular, then bold,
                ' then bold-underlined.
                If Not IsNothing(_fnt9) Then _fnt9.Dispose()
                If Not IsNothing(_fnt10) Then _fnt10.Dispose()
                If Not IsNothing(_fnt11) Then _fnt11.Dispose()
                If Not IsNothing(_fnt12) Then _fnt12.Dispose()
                If Not IsNothing(_fnt13) Then _fnt13.Dispose()
                If Not IsNothing(_fnt14) Then _fnt14.Dispose()

                If Not IsNothing(_fnt9B) Then _fnt9B.Dispose()
                If Not IsNothing(_fnt10B) Then _fnt10B.Dispose()
                If Not IsNothing(_fnt11B) Then _fnt11B.Dispose()
                If Not IsNothing(_fnt12B) Then _fnt12B.Dispose()
                If Not IsNothing(_fnt13B) Then _fnt13B.Dispose()
                If Not IsNothing(_fnt14B) Then _fnt14B.Dispose()

                If Not IsNothing(_fnt9Bu) Then _fnt9Bu.Dispose()
                If Not IsNothing(_fnt10Bu) Then _fnt10Bu.Dispose()
                If Not IsNothing(_fnt11Bu) Then _fnt11Bu.Dispose()
                If Not IsNothing(_fnt12Bu) Then _fnt12Bu.Dispose()
                If Not IsNothing(_fnt13Bu) Then _fnt13Bu.Dispose()
                If Not IsNothing(_fnt14Bu) Then _fnt14Bu.Dispose()
            Catch ex As Exception
                ' Because all the calls share one Try block, an exception from one Dispose skips
                ' the fonts listed after it; the error is logged and shown only when HlaAll is
                ' set.
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "DisposeFonts")
            End Try
        End Sub

    End Class
End Namespace
