Namespace Isin.eOckovani
Partial Class FormIsin
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelMain As Panel
    Friend WithEvents ButCancelMain As Button
    Friend WithEvents FrmPrac As GroupBox
    Friend WithEvents Lbl_PPcz As Label
    Friend WithEvents Txt_Pcz As TextBox
    Friend WithEvents Lbl_PNazev As Label
    Friend WithEvents Txt_PNazev As TextBox
    Friend WithEvents Lbl_PIcp As Label
    Friend WithEvents Lbl_PIco As Label
    Friend WithEvents Txt_PIcp As TextBox
    Friend WithEvents Txt_PIco As TextBox
    Friend WithEvents Txt_Nrzp As TextBox
    Friend WithEvents Lbl_PPri As Label
    Friend WithEvents Txt_PPri As TextBox
    Friend WithEvents Lbl_PJme As Label
    Friend WithEvents Txt_PJme As TextBox
    Friend WithEvents Lbl_Nrzp As Label
    Friend WithEvents FrmPac As GroupBox
    Friend WithEvents Txt_TelP As TextBox
    Friend WithEvents Txt_TelM As TextBox
    Friend WithEvents Txt_Poj As TextBox
    Friend WithEvents Txt_IdPacIsin As TextBox
    Friend WithEvents Lbl_Pozn As Label
    Friend WithEvents Txt_Pozn As TextBox
    Friend WithEvents Lbl_Email As Label
    Friend WithEvents Txt_Email As TextBox
    Friend WithEvents Lbl_TelP As Label
    Friend WithEvents Lbl_TelM As Label
    Friend WithEvents Lbl_Psc As Label
    Friend WithEvents Lbl_Mis As Label
    Friend WithEvents Txt_Mis As TextBox
    Friend WithEvents Lbl_Poj As Label
    Friend WithEvents Lbl_IdPacIsin As Label
    Friend WithEvents Txt_Pri As TextBox
    Friend WithEvents Txt_Jme As TextBox
    Friend WithEvents Lbl_Pri As Label
    Friend WithEvents Lbl_Jme As Label
    Friend WithEvents Lbl_Rc As Label
    Friend WithEvents Txt_Rc As TextBox
    Friend WithEvents ButUlozitKU As Button
    Friend WithEvents ButOckovani As Button
    Friend WithEvents PanelOcko As Panel
    Friend WithEvents ButCancelOcko As Button
    Friend WithEvents FrmVakcinace As GroupBox
    Friend WithEvents Lbl_IdVakcinace As Label
    Friend WithEvents Cmb_IdVakcinace As ComboBox
    Friend WithEvents ButUlozitNovouDavku As Button
    Friend WithEvents ButUkoncitVakcinaci As Button
    Friend WithEvents ButVytvoritVakcinaci As Button
    Friend WithEvents Lbl_TypOckovani As Label
    Friend WithEvents Cmb_TypOckovani As ComboBox
    Friend WithEvents Cmb_Indikace1 As ComboBox
    Friend WithEvents Lbl_Indikace As Label
    Friend WithEvents FrmDavky As GroupBox
    Friend WithEvents Cmb_Indikace3 As ComboBox
    Friend WithEvents Cmb_Indikace2 As ComboBox
    Friend WithEvents Lbl_TitZ As Label
End Class
End Namespace
