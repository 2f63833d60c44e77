' Lays out the vaccination form when it loads and saves its window position when it closes. Load
' restores saved bounds and caps the height. It then stacks two full-size panels and builds two
' rows of bottom buttons from right to left. Next it arranges label and field pairs in four group
' boxes (FrmPac, FrmPrac, FrmVakcinace, FrmDavky) into columns that share one origin, and only
' after that fills the dialog and disables the buttons. Last it recolours the controls. Every
' position is derived from ClientSize or from another control's final bounds, so the order of the
' statements is part of the layout.
Imports MelvoVan.Isin.eReceptPublic
Imports MelvoVan.Common
Imports MelvoVan.Isin.eOckovani

Namespace Isin.eOckovani
Partial Public Class FormIsin
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Window bounds are applied first because every later coordinate is taken from ClientSize or
	''' from controls positioned earlier. Moving a statement above the one it reads from would use
	''' stale values.
	''' </summary>
	Private Sub FormIsin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim Pos As ClassDekl.TypPoziceOkna
		' H serves twice: as the default height handed to Cti_Poz and as the maximum height fixed
		' below. The form therefore starts and stays at most 510 pixels tall, while its width
		' limit is left unchanged.
		Const H = 510

		' Pos is read back after this call for SetBounds, so Cti_Poz is expected to fill it from
		' the upper-cased form name. It receives 1000 by H as defaults together with the form's
		' current minimum and maximum sizes.
		ClassFce.Cti_Poz(UCase(Name), Pos, 1000, H, MinimumSize, MaximumSize)
		SetBounds(Pos.Left, Pos.Top, Pos.Width, Pos.Height)
		' Only the height limit is replaced, and it is set after SetBounds. A stored height larger
		' than H is applied first and then limited by this maximum.
		MaximumSize = New Size(MaximumSize.Width, H)

		' Both panels cover the whole client area at the same origin, so visibility alone decides
		' which one is seen. The main panel starts shown and the vaccination panel hidden.
		PanelMain.Visible = True : PanelMain.SetBounds(0, 0, ClientSize.Width, ClientSize.Height)
		PanelOcko.Visible = False : PanelOcko.SetBounds(0, 0, ClientSize.Width, ClientSize.Height)

		' This depends on the previous line having sized PanelOcko to the client height. The label
		' sits 32 pixels above that panel's bottom edge.
		Lbl_Pacos.Location = New Point(10, PanelOcko.Height - 32)

		'dole
		ButCancelMain.Location = New Point(ClientSize.Width - ButCancelMain.Width - 14, ClientSize.Height - ButCancelMain.Height - 13)
		' The bottom row is built right to left. ButCancelMain is pinned 14 px from the right and
		' 13 px from the bottom, and each next button goes 8 px left of the one placed before it,
		' on the same top. Example: with client width 984 and a cancel button 75 wide, cancel's
		' left is 895; a 90-wide ButOckovani then gets 895 - 90 - 8 = 797.
		ButOckovani.Location = New Point(ButCancelMain.Left - ButOckovani.Width - 8, ButCancelMain.Top)
		ButRegistrace.Location = New Point(ButOckovani.Left - ButRegistrace.Width - 8, ButCancelMain.Top)
		ButLekoveZadanky.Location = New Point(ButRegistrace.Left - ButLekoveZadanky.Width - 8, ButCancelMain.Top)
		ButUlozitKU.Location = New Point(ButLekoveZadanky.Left - ButUlozitKU.Width - 8, ButCancelMain.Top)
		ButVyhledaniPacienta.Location = New Point(ButUlozitKU.Left - ButVyhledaniPacienta.Width - 8, ButCancelMain.Top)
		ButZalozeniCizince.Location = New Point(ButVyhledaniPacienta.Left - ButZalozeniCizince.Width - 8, ButCancelMain.Top)
		ButPrehledy.Location = New Point(ButZalozeniCizince.Left - ButPrehledy.Width - 8, ButCancelMain.Top)

		' The panels overlap, so the vaccination panel's cancel button takes exactly the main
		' cancel button's spot.
		ButCancelOcko.Location = New Point(ButCancelMain.Left, ButCancelMain.Top)

		' These three buttons get the same slot directly left of ButCancelOcko, and
		' ButUlozitNovouDavku below joins them. Nothing here hides any of them, so any that are
		' visible together overlap.
		ButUlozitNovouVakcinaci.Location = New Point(ButCancelOcko.Left - ButUlozitNovouVakcinaci.Width - 8, ButCancelOcko.Top)
		ButVytvoritVakcinaci.Location = New Point(ButCancelOcko.Left - ButVytvoritVakcinaci.Width - 8, ButCancelOcko.Top)
		ButVytvoritNovouDavku.Location = New Point(ButCancelOcko.Left - ButVytvoritNovouDavku.Width - 8, ButCancelOcko.Top)
		' ButOpravitDavku chains from ButVytvoritNovouDavku, so its position depends on that
		' button's width, not on the other buttons in the shared slot.
		ButOpravitDavku.Location = New Point(ButVytvoritNovouDavku.Left - ButOpravitDavku.Width - 8, ButCancelOcko.Top)
		ButOpravitVakcinaci.Location = New Point(ButOpravitDavku.Left - ButOpravitVakcinaci.Width - 8, ButCancelOcko.Top)

		' ButUkoncitVakcinaci and ButZrusitVakcinaci both take the slot left of
		' ButOpravitVakcinaci, the same kind of overlap as above.
		ButUkoncitVakcinaci.Location = New Point(ButOpravitVakcinaci.Left - ButUkoncitVakcinaci.Width - 8, ButCancelOcko.Top)
		ButZrusitVakcinaci.Location = New Point(ButOpravitVakcinaci.Left - ButZrusitVakcinaci.Width - 8, ButCancelOcko.Top)
		ButUlozitNovouDavku.Location = New Point(ButCancelOcko.Left - ButUlozitNovouDavku.Width - 8, ButCancelOcko.Top)

		'FrmPac
		Txt_IdPacIsin.Location = New Point(125, 20)
		' Every group uses this pattern. Fields sit at x = 125 and labels at x = 15, each label 5
		' px lower than its field so the texts line up. Each next field starts 4 px below the
		' previous field's bottom. Example: Txt_IdPacIsin at top 20 with height 20 puts Txt_Rc at
		' 20 + 20 + 4 = 44 and Lbl_Rc at 49.
		Lbl_IdPacIsin.Location = New Point(15, Txt_IdPacIsin.Top + 5)
		Txt_Rc.Location = New Point(Txt_IdPacIsin.Left, Txt_IdPacIsin.Top + Txt_IdPacIsin.Height + 4)
		Lbl_Rc.Location = New Point(Lbl_IdPacIsin.Left, Txt_Rc.Top + 5)
		Dtp_DatumNarozeni.Location = New Point(Txt_IdPacIsin.Left, Txt_Rc.Top + Txt_Rc.Height + 4)
		Lbl_DatumNarozeni.Location = New Point(Lbl_IdPacIsin.Left, Dtp_DatumNarozeni.Top + 5)
		Txt_Jme.Location = New Point(Txt_IdPacIsin.Left, Dtp_DatumNarozeni.Top + Dtp_DatumNarozeni.Height + 4)
		Lbl_Jme.Location = New Point(Lbl_IdPacIsin.Left, Txt_Jme.Top + 5)
		Txt_Pri.Location = New Point(Txt_IdPacIsin.Left, Txt_Jme.Top + Txt_Jme.Height + 4)
		Lbl_Pri.Location = New Point(Lbl_IdPacIsin.Left, Txt_Pri.Top + 5)
		Txt_Poj.Location = New Point(Txt_IdPacIsin.Left, Txt_Pri.Top + Txt_Pri.Height + 4)
		Lbl_Poj.Location = New Point(Lbl_IdPacIsin.Left, Txt_Poj.Top + 5)
		Txt_Mis.Location = New Point(Txt_IdPacIsin.Left, Txt_Poj.Top + Txt_Poj.Height + 4)
		Lbl_Mis.Location = New Point(Lbl_IdPacIsin.Left, Txt_Mis.Top + 5)
		' Combo boxes are moved 1 px right of the text-box column. Cmb_ZemObcan below also gets 1
		' extra px of vertical gap.
		Cmb_Psc.Location = New Point(Txt_IdPacIsin.Left + 1, Txt_Mis.Top + Txt_Mis.Height + 4)
		Lbl_Psc.Location = New Point(Lbl_IdPacIsin.Left, Cmb_Psc.Top + 5)
		Txt_TelM.Location = New Point(Txt_IdPacIsin.Left, Cmb_Psc.Top + Cmb_Psc.Height + 4)
		Lbl_TelM.Location = New Point(Lbl_IdPacIsin.Left, Txt_TelM.Top + 5)
		Txt_TelP.Location = New Point(Txt_IdPacIsin.Left, Txt_TelM.Top + Txt_TelM.Height + 4)
		Lbl_TelP.Location = New Point(Lbl_IdPacIsin.Left, Txt_TelP.Top + 5)
		Txt_Email.Location = New Point(Txt_IdPacIsin.Left, Txt_TelP.Top + Txt_TelP.Height + 4)
		Lbl_Email.Location = New Point(Lbl_IdPacIsin.Left, Txt_Email.Top + 5)
		Txt_Pozn.Location = New Point(Txt_IdPacIsin.Left, Txt_Email.Top + Txt_Email.Height + 4)
		Lbl_Pozn.Location = New Point(Lbl_IdPacIsin.Left, Txt_Pozn.Top + 5)
		Cmb_ZemObcan.Location = New Point(Txt_IdPacIsin.Left + 1, Txt_Pozn.Top + Txt_Pozn.Height + 4 + 1)
		Lbl_ZemObcan.Location = New Point(Lbl_IdPacIsin.Left, Cmb_ZemObcan.Top + 5)
		' The checkboxes have no label. They line up with the combo and get 3 extra px of gap
		' below it.
		Chk_NotifikovatEmail.Location = New Point(Cmb_ZemObcan.Left, Cmb_ZemObcan.Top + Cmb_ZemObcan.Height + 4 + 3)
		Chk_NotifikovatSms.Location = New Point(Cmb_ZemObcan.Left, Chk_NotifikovatEmail.Top + Chk_NotifikovatEmail.Height + 4)
		' The name field stretches to the group's right edge minus 6 px, and the other wide fields
		' copy its width. The country combo uses 8 px because its left edge is already 1 px
		' further in.
		Txt_Jme.Width = FrmPac.Width - Txt_Jme.Left - 6
		Txt_Pri.Width = Txt_Jme.Width
		Txt_Mis.Width = Txt_Jme.Width
		Txt_Email.Width = Txt_Jme.Width
		Txt_Pozn.Width = Txt_Jme.Width
		Cmb_ZemObcan.Width = FrmPac.Width - Cmb_ZemObcan.Left - 8

		'FrmPrac
		Txt_Nrzp.Location = New Point(Txt_IdPacIsin.Left, Txt_IdPacIsin.Top)
		' FrmPrac starts from Txt_IdPacIsin's coordinates, as do the vaccination and dose groups.
		' Moving that one control shifts all four groups.
		Lbl_Nrzp.Location = New Point(Lbl_IdPacIsin.Left, Txt_Nrzp.Top + 5)
		Txt_Pcz.Location = New Point(Txt_Nrzp.Left, Txt_Nrzp.Top + Txt_Nrzp.Height + 4)
		Lbl_PPcz.Location = New Point(Lbl_Nrzp.Left, Txt_Pcz.Top + 5)
		Txt_PRc.Location = New Point(Txt_Nrzp.Left, Txt_Pcz.Top + Txt_Pcz.Height + 4)
		Lbl_PRc.Location = New Point(Lbl_Nrzp.Left, Txt_PRc.Top + 5)
		Txt_PJme.Location = New Point(Txt_Nrzp.Left, Txt_PRc.Top + Txt_PRc.Height + 4)
		Lbl_PJme.Location = New Point(Lbl_Nrzp.Left, Txt_PJme.Top + 5)
		Txt_PPri.Location = New Point(Txt_Nrzp.Left, Txt_PJme.Top + Txt_PJme.Height + 4)
		Lbl_PPri.Location = New Point(Lbl_Nrzp.Left, Txt_PPri.Top + 5)
		Txt_TitP.Location = New Point(Txt_Nrzp.Left, Txt_PPri.Top + Txt_PPri.Height + 4)
		Lbl_TitP.Location = New Point(Lbl_Nrzp.Left, Txt_TitP.Top + 5)
		Txt_TitZ.Location = New Point(Txt_Nrzp.Left, Txt_TitP.Top + Txt_TitP.Height + 4)
		Lbl_TitZ.Location = New Point(Lbl_Nrzp.Left, Txt_TitZ.Top + 5)
		Txt_PIco.Location = New Point(Txt_Nrzp.Left, Txt_TitZ.Top + Txt_TitZ.Height + 4)
		Lbl_PIco.Location = New Point(Lbl_Nrzp.Left, Txt_PIco.Top + 5)
		Txt_PIcp.Location = New Point(Txt_Nrzp.Left, Txt_PIco.Top + Txt_PIco.Height + 4)
		Lbl_PIcp.Location = New Point(Lbl_Nrzp.Left, Txt_PIcp.Top + 5)
		Txt_PNazev.Location = New Point(Txt_Nrzp.Left, Txt_PIcp.Top + Txt_PIcp.Height + 4)
		Lbl_PNazev.Location = New Point(Lbl_Nrzp.Left, Txt_PNazev.Top + 5)
		Txt_PTel.Location = New Point(Txt_Nrzp.Left, Txt_PNazev.Top + Txt_PNazev.Height + 4)
		Lbl_PTel.Location = New Point(Lbl_Nrzp.Left, Txt_PTel.Top + 5)
		Txt_PEmail.Location = New Point(Txt_Nrzp.Left, Txt_PTel.Top + Txt_PTel.Height + 4)
		Lbl_PEmail.Location = New Point(Lbl_Nrzp.Left, Txt_PEmail.Top + 5)
		' Only the name, surname, name and e-mail fields are widened. Every other field keeps its
		' designer width.
		Txt_PJme.Width = FrmPrac.Width - Txt_PJme.Left - 6
		Txt_PPri.Width = Txt_PJme.Width
		Txt_PNazev.Width = Txt_PJme.Width
		Txt_PEmail.Width = Txt_PJme.Width

		'Vakcinace
		Cmb_IdVakcinace.Location = New Point(Txt_IdPacIsin.Left, Txt_IdPacIsin.Top)
		' The vaccination group restarts at the same origin and keeps the same label offsets.
		Lbl_IdVakcinace.Location = New Point(Lbl_IdPacIsin.Left, Cmb_IdVakcinace.Top + 5)
		Cmb_TypOckovani.Location = New Point(Cmb_IdVakcinace.Left, Cmb_IdVakcinace.Top + Cmb_IdVakcinace.Height + 4)
		Lbl_TypOckovani.Location = New Point(Lbl_IdVakcinace.Left, Cmb_TypOckovani.Top + 5)
		Cmb_Indikace1.Location = New Point(Cmb_IdVakcinace.Left, Cmb_TypOckovani.Top + Cmb_TypOckovani.Height + 4)
		Lbl_Indikace.Location = New Point(Lbl_IdVakcinace.Left, Cmb_Indikace1.Top + 5)
		' Lbl_Indikace labels all six combos. Lbl_Ind1 to Lbl_Ind6 form a second column 36 px past
		' that label's right edge, each row aligned with its own combo.
		Lbl_Ind1.Location = New Point(Lbl_Indikace.Left + Lbl_Indikace.Width + 36, Lbl_Indikace.Top)
		Cmb_Indikace2.Location = New Point(Cmb_IdVakcinace.Left, Cmb_Indikace1.Top + Cmb_Indikace1.Height + 4)
		Lbl_Ind2.Location = New Point(Lbl_Ind1.Left, Cmb_Indikace2.Top + 5)
		Cmb_Indikace3.Location = New Point(Cmb_IdVakcinace.Left, Cmb_Indikace2.Top + Cmb_Indikace2.Height + 4)
		Lbl_Ind3.Location = New Point(Lbl_Ind1.Left, Cmb_Indikace3.Top + 5)
		Cmb_Indikace4.Location = New Point(Cmb_IdVakcinace.Left, Cmb_Indikace3.Top + Cmb_Indikace3.Height + 4)
		Lbl_Ind4.Location = New Point(Lbl_Ind1.Left, Cmb_Indikace4.Top + 5)
		Cmb_Indikace5.Location = New Point(Cmb_IdVakcinace.Left, Cmb_Indikace4.Top + Cmb_Indikace4.Height + 4)
		Lbl_Ind5.Location = New Point(Lbl_Ind1.Left, Cmb_Indikace5.Top + 5)
		Cmb_Indikace6.Location = New Point(Cmb_IdVakcinace.Left, Cmb_Indikace5.Top + Cmb_Indikace5.Height + 4)
		Lbl_Ind6.Location = New Point(Lbl_Ind1.Left, Cmb_Indikace6.Top + 5)
		' Text boxes here are shifted 1 px left of the combo column.
		Txt_IndikaceJina.Location = New Point(Cmb_IdVakcinace.Left - 1, Cmb_Indikace6.Top + Cmb_Indikace6.Height + 4)
		Lbl_IndikaceJina.Location = New Point(Lbl_IdVakcinace.Left, Txt_IndikaceJina.Top + 5)
		Txt_SubIco.Location = New Point(Cmb_IdVakcinace.Left - 1, Txt_IndikaceJina.Top + Txt_IndikaceJina.Height + 4)
		Lbl_SubIco.Location = New Point(Lbl_IdVakcinace.Left, Txt_SubIco.Top + 5)
		Txt_SubNaz.Location = New Point(Cmb_IdVakcinace.Left - 1, Txt_SubIco.Top + Txt_SubIco.Height + 4)
		Lbl_SubNaz.Location = New Point(Lbl_IdVakcinace.Left, Txt_SubNaz.Top + 5)
		Txt_SubJmePri.Location = New Point(Cmb_IdVakcinace.Left - 1, Txt_SubNaz.Top + Txt_SubNaz.Height + 4)
		Lbl_SubJmePri.Location = New Point(Lbl_IdVakcinace.Left, Txt_SubJmePri.Top + 5)
		' The ID combo is narrowed by 115 px to leave room for the checkbox. The checkbox is then
		' placed from this width, so this line must run first.
		Cmb_IdVakcinace.Width = FrmVakcinace.Width - Cmb_IdVakcinace.Left - 115
		' The checkbox goes 10 px right of the narrowed combo and 1 px higher.
		Chk_UkazVsechnyVakciny.Location = New Point(Cmb_IdVakcinace.Left + Cmb_IdVakcinace.Width + 10, Cmb_IdVakcinace.Top - 1)
		Cmb_TypOckovani.Width = FrmVakcinace.Width - Cmb_TypOckovani.Left - 6
		Cmb_Indikace1.Width = FrmVakcinace.Width - Cmb_Indikace1.Left - 6
		Cmb_Indikace2.Width = Cmb_Indikace1.Width
		Cmb_Indikace3.Width = Cmb_Indikace1.Width
		Cmb_Indikace4.Width = Cmb_Indikace1.Width
		Cmb_Indikace5.Width = Cmb_Indikace1.Width
		Cmb_Indikace6.Width = Cmb_Indikace1.Width
		Txt_IndikaceJina.Width = Cmb_Indikace1.Width
		Txt_SubNaz.Width = Cmb_Indikace1.Width
		Txt_SubJmePri.Width = Cmb_Indikace1.Width

		'FrmDavky
		Cmb_IdDavky.Location = New Point(Txt_IdPacIsin.Left, Txt_IdPacIsin.Top)
		' The dose group also restarts at the shared origin.
		Lbl_IdDavky.Location = New Point(Lbl_IdPacIsin.Left, Cmb_IdDavky.Top + 5)
		Cmb_OckovaciLatka.Location = New Point(Cmb_IdDavky.Left, Cmb_IdDavky.Top + Cmb_IdDavky.Height + 4)
		Lbl_OckovaciLatka.Location = New Point(Lbl_IdDavky.Left, Cmb_OckovaciLatka.Top + 5)
		' The date pickers and text boxes in this group are shifted 1 px left of the combo column.
		Dtp_DatumVakcinace.Location = New Point(Cmb_IdDavky.Left - 1, Cmb_OckovaciLatka.Top + Cmb_OckovaciLatka.Height + 4)
		Lbl_DatumVakcinace.Location = New Point(Lbl_IdDavky.Left, Dtp_DatumVakcinace.Top + 5)
		Cmb_TypVykonu.Location = New Point(Cmb_IdDavky.Left, Dtp_DatumVakcinace.Top + Dtp_DatumVakcinace.Height + 4)
		Lbl_TypVykonu.Location = New Point(Lbl_IdDavky.Left, Cmb_TypVykonu.Top + 5)
		Txt_Sarze.Location = New Point(Cmb_IdDavky.Left - 1, Cmb_TypVykonu.Top + Cmb_TypVykonu.Height + 4)
		Lbl_CisloSarze.Location = New Point(Lbl_IdDavky.Left, Txt_Sarze.Top + 5)
		Cmb_AplikacniCesta.Location = New Point(Cmb_IdDavky.Left, Txt_Sarze.Top + Txt_Sarze.Height + 4)
		Lbl_AplikacniCesta.Location = New Point(Lbl_IdDavky.Left, Cmb_AplikacniCesta.Top + 5)
		Cmb_MistoAplikace.Location = New Point(Cmb_IdDavky.Left, Cmb_AplikacniCesta.Top + Cmb_AplikacniCesta.Height + 4)
		Lbl_MistoAplikace.Location = New Point(Lbl_IdDavky.Left, Cmb_MistoAplikace.Top + 5)
		Dtp_DatumExpirace.Location = New Point(Cmb_IdDavky.Left - 1, Cmb_MistoAplikace.Top + Cmb_MistoAplikace.Height + 4)
		Lbl_DatumExpirace.Location = New Point(Lbl_IdDavky.Left, Dtp_DatumExpirace.Top + 5)
		' The checkbox and Cmb_JinaZeme share one row. The checkbox sits 3 px lower, and the combo
		' starts 3 px past the checkbox's right edge.
		Chk_UznatJinouZemi.Location = New Point(Cmb_IdDavky.Left + 1, Dtp_DatumExpirace.Top + Dtp_DatumExpirace.Height + 4 + 3)
		Cmb_JinaZeme.Location = New Point(Chk_UznatJinouZemi.Left + Chk_UznatJinouZemi.Width + 3, Dtp_DatumExpirace.Top + Dtp_DatumExpirace.Height + 4)
		' The next row is measured from Cmb_JinaZeme's bottom, because the checkbox has no label
		' of its own.
		Cmb_ZdrPoj.Location = New Point(Cmb_IdDavky.Left + 1, Cmb_JinaZeme.Top + Cmb_JinaZeme.Height + 4)
		Lbl_ZdrPoj.Location = New Point(Lbl_IdDavky.Left, Cmb_ZdrPoj.Top + 5)
		Chk_PolovicniDavka.Location = New Point(Cmb_IdDavky.Left + 1, Cmb_ZdrPoj.Top + Cmb_ZdrPoj.Height + 4 + 3)
		' Chk_BezObjednani shares the row with Chk_PolovicniDavka, 5 px to its right.
		Chk_BezObjednani.Location = New Point(Chk_PolovicniDavka.Left + Chk_PolovicniDavka.Width + 5, Chk_PolovicniDavka.Top)
		Txt_DavkaPozn.Location = New Point(Cmb_IdDavky.Left - 1, Chk_PolovicniDavka.Top + Chk_PolovicniDavka.Height + 4)
		Lbl_DavkaPozn.Location = New Point(Lbl_IdDavky.Left, Txt_DavkaPozn.Top + 5)
		Txt_DavkaSubIco.Location = New Point(Cmb_IdDavky.Left - 1, Txt_DavkaPozn.Top + Txt_DavkaPozn.Height + 4)
		Lbl_DavkaSubIco.Location = New Point(Lbl_IdDavky.Left, Txt_DavkaSubIco.Top + 5)
		Txt_DavkaSubNaz.Location = New Point(Cmb_IdDavky.Left - 1, Txt_DavkaSubIco.Top + Txt_DavkaSubIco.Height + 4)
		Lbl_DavkaSubNaz.Location = New Point(Lbl_IdDavky.Left, Txt_DavkaSubNaz.Top + 5)
		Txt_DavkaSubJmePri.Location = New Point(Cmb_IdDavky.Left - 1, Txt_DavkaSubNaz.Top + Txt_DavkaSubNaz.Height + 4)
		Lbl_DavkaSubJmePri.Location = New Point(Lbl_IdDavky.Left, Txt_DavkaSubJmePri.Top + 5)
		' The dose ID combo is narrowed by 100 px. Lbl_PocetDavek is then placed from this width,
		' 10 px to the right and 4 px lower.
		Cmb_IdDavky.Width = FrmDavky.Width - Cmb_IdDavky.Left - 100
		Cmb_OckovaciLatka.Width = FrmDavky.Width - Cmb_OckovaciLatka.Left - 6
		Cmb_TypVykonu.Width = FrmDavky.Width - Cmb_TypVykonu.Left - 6
		Cmb_AplikacniCesta.Width = FrmDavky.Width - Cmb_AplikacniCesta.Left - 6
		Cmb_MistoAplikace.Width = FrmDavky.Width - Cmb_MistoAplikace.Left - 6
		Txt_DavkaPozn.Width = FrmDavky.Width - Txt_DavkaPozn.Left - 6
		Txt_DavkaSubNaz.Width = FrmDavky.Width - Txt_DavkaSubNaz.Left - 6
		Txt_DavkaSubJmePri.Width = FrmDavky.Width - Txt_DavkaSubJmePri.Left - 6
		Cmb_JinaZeme.Width = FrmDavky.Width - Cmb_JinaZeme.Left - 6
		Cmb_ZdrPoj.Width = FrmDavky.Width - Cmb_ZdrPoj.Left - 6
		Lbl_PocetDavek.Location = New Point(Cmb_IdDavky.Left + Cmb_IdDavky.Width + 10, Cmb_IdDavky.Top + 4)

		' These two calls run only once every position and width is final.
		Naplneni_Demodialogu()
		Button_Enabled(False)

		'backcolor
		'FrmPac
		For Each Radic As Control In FrmPac.Controls
			' Only direct children of each group box are visited. The exact type comparison means
			' controls derived from these types keep their colours. Input controls get dark blue
			' text, while checkboxes and labels get black.
			If Radic.GetType Is GetType(TextBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(ComboBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(DateTimePicker) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(CheckBox) Then Radic.ForeColor = Color.Black
			If Radic.GetType Is GetType(Label) Then Radic.ForeColor = Color.Black
		Next

		'FrmPrac
		For Each Radic As Control In FrmPrac.Controls
			If Radic.GetType Is GetType(TextBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(ComboBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(DateTimePicker) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(CheckBox) Then Radic.ForeColor = Color.Black
			If Radic.GetType Is GetType(Label) Then Radic.ForeColor = Color.Black
		Next

		'Vakcinace
		For Each Radic As Control In FrmVakcinace.Controls
			If Radic.GetType Is GetType(TextBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(ComboBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(DateTimePicker) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(CheckBox) Then Radic.ForeColor = Color.Black
			If Radic.GetType Is GetType(Label) Then Radic.ForeColor = Color.Black
		Next

		'FrmDavky
		For Each Radic As Control In FrmDavky.Controls
			If Radic.GetType Is GetType(TextBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(ComboBox) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(DateTimePicker) Then Radic.ForeColor = Color.DarkBlue
			If Radic.GetType Is GetType(CheckBox) Then Radic.ForeColor = Color.Black
			If Radic.GetType Is GetType(Label) Then Radic.ForeColor = Color.Black
		Next

	End Sub

	''' <summary>
	''' FormClosed runs after the form is already closing, so a failure here cannot stop it. Errors
	''' are logged, and a message box appears only when GlobalParams.HlaAll is set.
	''' </summary>
	Private Sub FormIsin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Try
			' The location and size stored are the ones the form has at the moment it closes.
			' Pis_Ini is called right after Pis_Poz, in that order.
			ClassFce.Pis_Poz(Name, Location, Size)
			ClassFce.Pis_Ini()
		Catch ex As Exception
			Logger.Error(ex)
			If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormIsin_FormClosed")
		End Try
	End Sub
End Class
End Namespace
