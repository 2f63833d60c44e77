' Builds the layout of a WinForms dialog for ISIN overviews, saves its filter values to GSet when
' it closes, and loads two overviews from the ISIN vaccination API: vaccinations performed, and
' patients on the vaccination list. Each overview button calls a loader. The loader disables the
' buttons, shows a wait form, builds a request from the date pickers plus _nrzp and _pcz, and
' checks the response for Nothing, errors and zero items. It then copies the items into a
' DataTable and shows it modally in FormIsinDgv with mode 1 or 2. FormInit must run before the
' dialog is shown, because every control position is derived from controls placed earlier in it.
Imports System.Data.OleDb
Imports MelvoVan.Common
Imports MelvoVan.Extensions
Imports MelvoVan.Isin.Entity
Imports MelvoVan.eOckovani.ClasseOckovani

Namespace Isin.eOckovani
Partial Class FormIsinPrehledy
	Inherits Form

	Public Sub FormInit()

		Try
			' Vertical step between stacked rows, so with the first label at top 28 the second
			' lands at 50, and the radio buttons at 22, 44, 66 and 88.
			Dim vyska As Integer = 22

			' Pins the cancel button to the bottom-right client corner, leaving 14 px on the right
			' and 13 px at the bottom.
			ButCancel.Location = New Point(Me.ClientSize.Width - ButCancel.Width - 14, Me.ClientSize.Height - ButCancel.Height - 13)

			' Order matters in this block: each position reads the Left/Top/Width of a control set
			' just above, so moving a line earlier can use a stale value.
			LblPrehOckOd.Location = New Point(10, 28)
			LblPrehOckDo.Width = LblPrehOckOd.Width
			LblPrehOckDo.Location = New Point(LblPrehOckOd.Left, LblPrehOckOd.Top + vyska)
			' The picker starts 8 px right of its label and 3 px higher than the label's top.
			DtpDatPrehOckOd.Location = New Point(LblPrehOckOd.Left + LblPrehOckOd.Width + 8, LblPrehOckOd.Top - 3)
			DtpDatPrehOckDo.Location = New Point(DtpDatPrehOckOd.Left, LblPrehOckDo.Top - 3)
			' Each overview button sits in the bottom-right corner of its own group frame with a
			' 13 px margin.
			ButPrehledOckovanych.Location = New Point(FrmPrehledOckovanych.Width - ButPrehledOckovanych.Width - 13, FrmPrehledOckovanych.Height - ButPrehledOckovanych.Height - 13)

			' The planned-vaccination group reuses the same 10,28 origin as the first group
			' because it lives in a different frame.
			LblPlanOckOd.Location = New Point(LblPrehOckOd.Left, LblPrehOckOd.Top)
			LblPlanOckDo.Width = LblPlanOckOd.Width
			LblPlanOckDo.Location = New Point(LblPlanOckOd.Left, LblPlanOckOd.Top + vyska)
			DtpDatPlanOckOd.Location = New Point(LblPlanOckOd.Left + LblPlanOckOd.Width + 8, LblPlanOckOd.Top - 3)
			DtpDatPlanOckDo.Location = New Point(DtpDatPlanOckOd.Left, LblPlanOckDo.Top - 3)
			ChkPlanOckVyrazeni.Location = New Point(LblPlanOckOd.Left, DtpDatPlanOckDo.Top + DtpDatPlanOckDo.Height + 8)
			ChkPlanOckBezDatumu.Width = ChkPlanOckVyrazeni.Width
			ChkPlanOckBezDatumu.Location = New Point(LblPlanOckOd.Left, ChkPlanOckVyrazeni.Top + ChkPlanOckVyrazeni.Height + 4)
			ButPrehledPlanovanychOckovani.Location = New Point(FrmPrehledPlanovanychOckovani.Width - ButPrehledPlanovanychOckovani.Width - 13, FrmPrehledPlanovanychOckovani.Height - ButPrehledPlanovanychOckovani.Height - 13)
			ButPrehledCovidTestu.Location = New Point(FrmPrehledCovidTestu.Width - ButPrehledCovidTestu.Width - 13, FrmPrehledCovidTestu.Height - ButPrehledCovidTestu.Height - 13)

			RadSeznamZadanek.Location = New Point(10, 22)
			RadSeznamLabVysledku.Location = New Point(RadSeznamZadanek.Left, RadSeznamZadanek.Top + vyska)
			RadSeznamKaranten.Location = New Point(RadSeznamZadanek.Left, RadSeznamLabVysledku.Top + vyska)
			RadSeznamIzolaci.Location = New Point(RadSeznamZadanek.Left, RadSeznamKaranten.Top + vyska)

			LblDatNarOd.Location = New Point(LblPrehOckOd.Left, LblPrehOckOd.Top)
			LblDatNarDo.Width = LblDatNarOd.Width
			LblDatNarDo.Location = New Point(LblDatNarOd.Left, LblDatNarOd.Top + vyska)
			DtpDatNarOd.Location = New Point(LblDatNarOd.Left + LblDatNarOd.Width + 8, LblDatNarOd.Top - 3)
			DtpDatNarDo.Location = New Point(DtpDatNarOd.Left, LblDatNarDo.Top - 3)
			LblMaxPocZaz.Location = New Point(LblDatNarOd.Left, DtpDatNarDo.Top + DtpDatNarDo.Height + 8)
			' X is computed from LblVynechPocZaz.Width, and both labels share the same Left, so
			' the two text boxes get the same left edge.
			Txt_MaxPocZaz.Location = New Point(LblMaxPocZaz.Left + LblVynechPocZaz.Width + 5, LblMaxPocZaz.Top - 3)
			LblVynechPocZaz.Location = New Point(LblMaxPocZaz.Left, LblMaxPocZaz.Top + 22)
			Txt_VynechPocZaz.Location = New Point(LblVynechPocZaz.Left + LblVynechPocZaz.Width + 5, LblVynechPocZaz.Top - 3)
			ChkJeRegistrovan.Location = New Point(LblVynechPocZaz.Left, Txt_VynechPocZaz.Top + Txt_VynechPocZaz.Height + 8)
			ChkJeRezervovan.Location = New Point(LblVynechPocZaz.Left, ChkJeRegistrovan.Top + ChkJeRegistrovan.Height + 3)
			ChkJeNaOckovacimSeznamu.Location = New Point(LblVynechPocZaz.Left, ChkJeRezervovan.Top + ChkJeRezervovan.Height + 3)
			LblDleStavuOckovani.Location = New Point(LblVynechPocZaz.Left, ChkJeNaOckovacimSeznamu.Top + ChkJeNaOckovacimSeznamu.Height + 8)
			Cmb_DleStavuOckovani.Location = New Point(LblDleStavuOckovani.Left + LblDleStavuOckovani.Width + 10, LblDleStavuOckovani.Top - 3)
			' Makes the drop-down list exactly as wide as the closed combo.
			Cmb_DleStavuOckovani.DropDownWidth = Cmb_DleStavuOckovani.Width
			ChkRezRegOckBezDatumu.Location = New Point(LblDleStavuOckovani.Left, Cmb_DleStavuOckovani.Top + Cmb_DleStavuOckovani.Height + 4)
			ButPrehledRezRegOck.Location = New Point(FrmPrehledRezRegOck.Width - ButPrehledRezRegOck.Width - 13, FrmPrehledRezRegOck.Height - ButPrehledRezRegOck.Height - 13)

			' Enter and Esc both trigger ButCancel.
			Me.AcceptButton = ButCancel
			Me.CancelButton = ButCancel
			Me.Text = "ISIN - přehledy rezervací, registrací, očkování pacientů"

			' Called last, after all controls are positioned.
			Naplneni_Demodialogu()

		Catch ex As Exception
			' Errors are always logged; the message box appears only when GlobalParams.HlaAll is
			' True.
			Logger.Error(ex)
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormInit")
		End Try

	End Sub

	''' <summary>
	''' Saves window placement and every filter to GSet, replacing unusable dates with fixed
	''' fallbacks.
	''' </summary>
	Private Sub FormIsinPrehledy_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

		Try
			Pis_Poz(Me.Name, Location, Size)

			With GSet
				'--- hodnoty je třeba uložit, kontrola jsou pro případ, kdy uživatel zadá nesmysl ---
				.DatPrehOckOd = IIf(Platne_Datum(DtpDatPrehOckOd.Text, False, "01.01.2020"), DtpDatPrehOckOd.Text, "01.01.2020")
				' The previously stored .DatPrehOckOd is passed to Platne_Datum here, so the
				' 'from' value must be assigned first; an unusable 'to' text becomes 31 December
				' of the current year.
				.DatPrehOckDo = IIf(Platne_Datum(DtpDatPrehOckDo.Text, False, .DatPrehOckOd), DtpDatPrehOckDo.Text, "31.12." & Date.Today.Year.ToString("0000"))
				.DatPlanOckOd = IIf(Platne_Datum(DtpDatPlanOckOd.Text, False, "01.01.2020"), DtpDatPlanOckOd.Text, "01.01.2020")
				.DatPlanOckDo = IIf(Platne_Datum(DtpDatPlanOckDo.Text, False, .DatPlanOckOd), DtpDatPlanOckDo.Text, "31.12." & Date.Today.Year.ToString("0000"))
				.PlanOckVyrazeni = ChkPlanOckVyrazeni.Checked
				.PlanOckBezDatumu = ChkPlanOckBezDatumu.Checked
				' Maps the checked radio button to the enum; if none is checked it falls back to
				' SeznamZadanek.
				If RadSeznamZadanek.Checked Then
					.SeznamCovidTesty = Enums.EnumSeznamyCovidTestu.SeznamZadanek
				ElseIf RadSeznamLabVysledku.Checked Then
					.SeznamCovidTesty = Enums.EnumSeznamyCovidTestu.SeznamLabVysledku
				ElseIf RadSeznamKaranten.Checked Then
					.SeznamCovidTesty = Enums.EnumSeznamyCovidTestu.SeznamKarantena
				ElseIf RadSeznamIzolaci.Checked Then
					.SeznamCovidTesty = Enums.EnumSeznamyCovidTestu.SeznamIzolace
				Else
					.SeznamCovidTesty = Enums.EnumSeznamyCovidTestu.SeznamZadanek
				End If
				.DatNarOd = IIf(Platne_Datum(DtpDatNarOd.Text, False, "01.01.1900"), DtpDatNarOd.Text, "01.01.1900")
				.DatNarDo = IIf(Platne_Datum(DtpDatNarDo.Text, False, .DatNarOd), DtpDatNarDo.Text, "31.12." & Date.Today.Year.ToString("0000"))
				' Convert.ToInt32 throws on empty or non-numeric text; the Catch then logs it, and
				' the assignments below are not made for this close.
				.MaxPocZaz = Convert.ToInt32(Txt_MaxPocZaz.Text)
				.VynechPocZaz = Convert.ToInt32(Txt_VynechPocZaz.Text)
				' CheckState is stored rather than Checked, so an Indeterminate three-state value
				' survives.
				.JeRegistrovan = ChkJeRegistrovan.CheckState
				.JeRezervovan = ChkJeRezervovan.CheckState
				.JeNaOckovacimSeznamu = ChkJeNaOckovacimSeznamu.CheckState
				' SelectedIndex is -1 when nothing is selected, and that value is saved as is.
				.DleStavuOckovani = Cmb_DleStavuOckovani.SelectedIndex
				.RezRegOckBezDatumu = ChkRezRegOckBezDatumu.Checked
			End With

		Catch ex As Exception
			Logger.Error(ex)
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormIsinPrehledy_FormClosed")
		End Try

	End Sub

	''' <summary>
	''' Re-enables the buttons that Button_Disabled switched off; the loaders call it from Finally.
	''' </summary>
	Private Sub Button_Enabled()
		Try

			ButPrehledOckovanych.Enabled = True
			ButPrehledPlanovanychOckovani.Enabled = True
			ButPrehledRezRegOck.Enabled = True
			ButCancel.Enabled = True

		Catch ex As Exception
			Logger.Error(ex)
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Button_Enabled")
		End Try
	End Sub

	''' <summary>
	''' Disables all three overview buttons and Cancel so no second load or close can start while an
	''' API call runs.
	''' </summary>
	Private Sub Button_Disabled()
		Try

			ButPrehledOckovanych.Enabled = False
			ButPrehledPlanovanychOckovani.Enabled = False
			ButPrehledRezRegOck.Enabled = False
			ButCancel.Enabled = False

		Catch ex As Exception
			Logger.Error(ex)
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Button_Disabled")
		End Try
	End Sub

	''' <summary>
	''' Loads vaccinations performed in the chosen period and shows them in FormIsinDgv in mode 1.
	''' </summary>
	Private Sub Nacist_Moje_Ockovani()

		Try
			Button_Disabled()
			' DoEvents lets the wait form paint before the blocking API call below.
			ClassFce.GFormCekej_Show(_strpeni)
			Application.DoEvents()


			Dim request = New Vakcinace.NacistMojeOckovaniRequest
			With request
				.PracovnikNrzpCislo = _nrzp
				.Pcz = _pcz
				' Uses the pickers' Value, not their Text, unlike the close handler, which
				' validates Text.
				.DatumOd = DtpDatPrehOckOd.Value
				.DatumDo = DtpDatPrehOckDo.Value
			End With
			Dim response = Api.ApiVakcinace.NacistMojeOckovani(request)

			' Exit Sub inside Try still runs Finally, so the wait form closes and the buttons come
			' back on every early exit.
			If IsNothing(response) Then
				ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "provedené očkování", "Z&pět", True)
				Exit Sub
			End If

			If Not IsNothing(response.Errors) Then
				' Only the first error is shown, because Exit Sub leaves on the first iteration.
				For Each erritem In response.Errors
					ClassFce.ErrFrm(erritem.Message, "", "", "provedené očkování", "Z&pět", True)
					Exit Sub
				Next
			End If
			If response.Count = 0 Then
				ClassFce.MsgFrm("Ve zvoleném období neexistuje žádné provedené očkování.", "", "", "provedené očkování", "&OK", True)
				Exit Sub
			End If

			'--- naplnění gridu s vyhledanými pacienty ---
			Dim dt As New DataTable
			' Column order is relied on later: indexes 1, 3 and 12 are the DateTime columns
			' formatted by number, so inserting a column shifts those indexes.
			dt.Columns.AddRange(New DataColumn() {New DataColumn("Id", GetType(Integer)),
												  New DataColumn("Datum očk", GetType(DateTime)),
												  New DataColumn("RČ", GetType(String)),
												  New DataColumn("Datum nar", GetType(DateTime)),
												  New DataColumn("Příjmení", GetType(String)),
												  New DataColumn("Jméno", GetType(String)),
												  New DataColumn("Očkovací látka", GetType(String)),
												  New DataColumn("Stav vakcinace", GetType(String)),
												  New DataColumn("Typ výkonu", GetType(String)),
												  New DataColumn("Id vakcinace", GetType(String)),
												  New DataColumn("Id dávky", GetType(String)),
												  New DataColumn("Šarže", GetType(String)),
												  New DataColumn("Datum exp", GetType(DateTime)),
												  New DataColumn("Mobil", GetType(String))})
			' Rows.Add passes Nothing for Id, so the table numbers rows 1, 2, 3… on its own.
			dt.Columns(0).AutoIncrement = True
			dt.Columns(0).AutoIncrementSeed = 1
			dt.Columns(0).AutoIncrementStep = 1
			' One connection is opened for the whole loop and serves the two code-to-name lookups
			' per row; Using disposes it even if a row throws.
			Using IsinCon As New OleDbConnection(ConnStrCise)
				IsinCon.Open()
				For Each vb As Entity.Vakcinace.NacistMojeOckovani In response
					If Not IsNothing(vb) Then
						With vb
							' A date that Platne_Datum rejects is stored as Nothing. Surnames are
							' upper-cased, and vaccine and procedure-type codes are replaced by
							' names looked up in ISIN1_OCKOVACILATKY and ISIN1_TYPYVYKONU.
							dt.Rows.Add(Nothing,
										IIf(Platne_Datum(.DatumVakcinace.ToString("dd.MM.yyyy"), False, "01.01.2020"), .DatumVakcinace, Nothing),
										DoplnLomitko(.CisloPojistence),
										IIf(Platne_Datum(.DatumNarozeni.ToString("dd.MM.yyyy"), False, "01.01.1900"), .DatumNarozeni, Nothing),
										.Prijmeni.ToUpperInvariant,
										.Jmeno.PrvniVelke,
										Nazev_IsinCiseBez(IsinCon, "ISIN1_OCKOVACILATKY", .OckovaciLatkaKod, False),
										.StavVakcinace,
										Nazev_IsinCiseBez(IsinCon, "ISIN1_TYPYVYKONU", .TypVykonuKod, False),
										.VakcinaceId,
										.DavkaId,
										.Sarze,
										.Expirace,
										.KontaktniMobilniTelefon)
						End With
					End If
				Next
			End Using
			' Newly constructed parameter objects go to FormIsinDgv together with the raw response
			' and mode 1.
			Dim pPar As TypNacistVypisProvedenehoOckovaniVstup : pPar = New TypNacistVypisProvedenehoOckovaniVstup
			Dim tPar As ClassIsin.TypNacistDavkyPacientaVstup : tPar = New ClassIsin.TypNacistDavkyPacientaVstup
			Dim pAcc As ClassDekl.TypPristupoveUdaje : pAcc = New ClassDekl.TypPristupoveUdaje
			Dim pOck As ClassDekl.TypPacientEOckovani : pOck = New ClassDekl.TypPacientEOckovani
			Dim FrmIsinDgv = New FormIsinDgv(response, pPar, tPar, pAcc, pOck, _nrzp, _pcz, 1)
			With FrmIsinDgv
				.Text = "ISIN - přehled provedených očkování - počet: "
				.Dgv.DataSource = dt.DefaultView
				' These format the vaccination, birth and expiry date columns, which are indexes
				' 1, 3 and 12 of the DataTable.
				.Dgv.Columns(1).DefaultCellStyle.Format = "dd.MM.yyyy"
				.Dgv.Columns(3).DefaultCellStyle.Format = "dd.MM.yyyy"
				.Dgv.Columns(12).DefaultCellStyle.Format = "dd.MM.yyyy"
			End With
			' FormInit runs after DataSource is set, so it sees the bound columns.
			FrmIsinDgv.FormInit()
			' The wait form is closed before ShowDialog; GFormCekej_Close is reached again in
			' Finally, and in Catch on error, so it runs more than once per call.
			ClassFce.GFormCekej_Close()
			Application.DoEvents()
			FrmIsinDgv.ShowDialog()
			FrmIsinDgv = Nothing

		Catch ex As Exception
			Logger.Error(ex)
			ClassFce.GFormCekej_Close()
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacist_Moje_Ockovani")
		Finally
			ClassFce.GFormCekej_Close()
			Button_Enabled()
		End Try

	End Sub

	Private Sub ButPrehledOckovanych_Click(sender As Object, e As EventArgs) Handles ButPrehledOckovanych.Click

		Try
			Nacist_Moje_Ockovani()

		Catch ex As Exception
			Logger.Error(ex)
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButPrehledOckovanych_Click")
		End Try

	End Sub

	''' <summary>
	''' Turns the item's Platny flag into the text shown in the Platný column.
	''' </summary>
	Private Function PlatnyStr(platny As Boolean) As String
		Try
			If platny Then
				Return "ANO"
			Else
				Return "VYŘAZEN"
			End If
		Catch ex As Exception
			Logger.Error(ex)
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "PlatnyStr")
			Return ""
		End Try
	End Function

	''' <summary>
	''' Loads patients on the vaccination list and shows them in FormIsinDgv in mode 2.
	''' </summary>
	Private Sub Nacist_Pacienty_Na_Ockovacim_Seznamu()

		Try
			Button_Disabled()
			ClassFce.GFormCekej_Show(_strpeni)
			Application.DoEvents()

			Dim request = New Vakcinace.NacistPacientyNaOckovacimSeznamuRequest
			With request
				.PracovnikNrzpCislo = _nrzp
				.Pcz = _pcz
				' With ChkPlanOckBezDatumu checked, DatumOd and DatumDo are left unset on the
				' request, so no date range is sent.
				If Not ChkPlanOckBezDatumu.Checked Then
					.DatumOd = DtpDatPlanOckOd.Value
					.DatumDo = DtpDatPlanOckDo.Value
				End If
				' When ChkPlanOckVyrazeni is checked, removed entries are requested too, and they
				' show as VYŘAZEN via PlatnyStr.
				.VcetneOdebranych = ChkPlanOckVyrazeni.Checked
			End With
			Dim response = Api.ApiVakcinace.NacistPacientyNaOckovacimSeznamu(request)

			If IsNothing(response) Then
				ClassFce.ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "očkovací seznam", "Z&pět", True)
				Exit Sub
			End If

			If Not IsNothing(response.Errors) Then
				For Each erritem In response.Errors
					ClassFce.ErrFrm(erritem.Message, "", "", "očkovací seznam", "Z&pět", True)
					Exit Sub
				Next
			End If
			' Reached only after Nothing and error checks pass; an empty list ends with an info
			' message, not an error.
			If response.Count = 0 Then
				ClassFce.MsgFrm("Ve zvoleném období není na očkovacím seznamu žádný pacient.", "", "", "očkovací seznam", "&OK", True)
				Exit Sub
			End If

			'--- naplnění gridu s vyhledanými pacienty ---
			Dim dt As New DataTable
			dt.Columns.AddRange(New DataColumn() {New DataColumn("Id", GetType(Integer)),
												  New DataColumn("Datum očk", GetType(DateTime)),
												  New DataColumn("RČ", GetType(String)),
												  New DataColumn("Datum nar", GetType(DateTime)),
												  New DataColumn("Příjmení", GetType(String)),
												  New DataColumn("Jméno", GetType(String)),
												  New DataColumn("Id pacienta", GetType(String)),
												  New DataColumn("Občanství", GetType(String)),
												  New DataColumn("Platný", GetType(String))})
			dt.Columns(0).AutoIncrement = True
			dt.Columns(0).AutoIncrementSeed = 1
			dt.Columns(0).AutoIncrementStep = 1
			' No database lookups here; a citizenship code that fails Je_Text is shown as Nedef.
			For Each vb As Vakcinace.NacistPacientyNaOckovacimSeznamuItem In response
				If Not IsNothing(vb) Then
					With vb
						dt.Rows.Add(Nothing,
									IIf(Platne_Datum(.DatumPlanovanehoOckovani.ToString("dd.MM.yyyy"), False, "01.01.2020"), .DatumPlanovanehoOckovani, Nothing),
									DoplnLomitko(.CisloPojistence),
									IIf(Platne_Datum(.DatumNarozeni.ToString("dd.MM.yyyy"), False, "01.01.1900"), .DatumNarozeni, Nothing),
									.Prijmeni.ToUpperInvariant,
									.Jmeno.PrvniVelke,
									.PacientId,
									IIf(Je_Text(.ZemeObcanstviKod), .ZemeObcanstviKod, "Nedef."),
									PlatnyStr(.Platny))
					End With
				End If
			Next

			' This overview passes Nothing instead of its response, together with mode 2.
			Dim optR As Entity.Vakcinace.NacistMojeOckovaniResponse = Nothing
			Dim pPar As TypNacistVypisProvedenehoOckovaniVstup : pPar = New TypNacistVypisProvedenehoOckovaniVstup
			Dim tPar As ClassIsin.TypNacistDavkyPacientaVstup : tPar = New ClassIsin.TypNacistDavkyPacientaVstup
			Dim pAcc As ClassDekl.TypPristupoveUdaje : pAcc = New ClassDekl.TypPristupoveUdaje
			Dim pOck As ClassDekl.TypPacientEOckovani : pOck = New ClassDekl.TypPacientEOckovani
			Dim FrmIsinDgv = New FormIsinDgv(optR, pPar, tPar, pAcc, pOck, _nrzp, _pcz, 2)
			With FrmIsinDgv
				.Text = "ISIN - přehled pacientů na očkovacím seznamu - počet: "
				.Dgv.DataSource = dt.DefaultView
				' Column 1 includes hours and minutes here, unlike the date-only format in the
				' performed overview.
				.Dgv.Columns(1).DefaultCellStyle.Format = "dd.MM.yyyy HH:mm"
				.Dgv.Columns(3).DefaultCellStyle.Format = "dd.MM.yyyy"
			End With
			FrmIsinDgv.FormInit()
			ClassFce.GFormCekej_Close()
			Application.DoEvents()
			FrmIsinDgv.ShowDialog()
			FrmIsinDgv = Nothing

		Catch ex As Exception
			Logger.Error(ex)
			ClassFce.GFormCekej_Close()
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacist_Pacienty_Na_Ockovacim_Seznamu")
		Finally
			ClassFce.GFormCekej_Close()
			Button_Enabled()
		End Try

	End Sub

	''' <summary>
	''' Starts the vaccination-list overview; the loader has its own error handling.
	''' </summary>
	Private Sub ButPrehledPlanovanychOckovani_Click(sender As Object, e As EventArgs) Handles ButPrehledPlanovanychOckovani.Click

		Try
			Nacist_Pacienty_Na_Ockovacim_Seznamu()

		Catch ex As Exception
			Logger.Error(ex)
			If GlobalParams.HlaAll = True Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButPrehledPlanovanychOckovani_Click")
		End Try

	End Sub

End Class
End Namespace
