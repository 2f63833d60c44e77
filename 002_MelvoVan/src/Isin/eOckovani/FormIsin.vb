' Declares the designer-managed half of a Windows Forms window: its component container, its
' buttons, check boxes, combo boxes, text boxes and labels, and private patient and doctor fields.
Namespace Isin.eOckovani
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormIsin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are disposed with the form; it stays Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents ButRegistrace As Button
    Friend WithEvents Chk_BezObjednani As CheckBox
    Friend WithEvents Chk_PolovicniDavka As CheckBox
    Friend WithEvents Chk_UznatJinouZemi As CheckBox
    Friend WithEvents Cmb_JinaZeme As ComboBox
    Friend WithEvents Cmb_ZdrPoj As ComboBox
    Friend WithEvents Lbl_ZdrPoj As Label
    Friend WithEvents Txt_PEmail As TextBox
    Friend WithEvents Txt_PTel As TextBox
    Friend WithEvents Lbl_PEmail As Label
    Friend WithEvents Lbl_PTel As Label
    Friend WithEvents ButLekoveZadanky As Button

    ''' <summary>
    ''' Both fields stay Nothing until assigned.
    ''' </summary>
    Private _pacient As ClassIsin.TypPacientIsin
    Private _lekar As ClassIsin.TypLekar

End Class
End Namespace
