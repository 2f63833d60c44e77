' Declares the controls and private state of a Windows Forms dialog whose controls sit in four
' group boxes, each with its own button and filter inputs: date-picker ranges, check boxes, two
' numeric boxes with a combo box, or four radio buttons. Every control is Friend WithEvents, so
' event handlers declared with Handles bind to whichever instance the designer assigns. Cleanup
' runs through Dispose, which frees only what is registered in the components container.
Imports MelvoVan.Common

Namespace Isin.eOckovani
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormIsinPrehledy
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach the control, and WithEvents re-wires
    ''' Handles-based handlers whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents ButCancel As Button
    Friend WithEvents FrmPrehledOckovanych As GroupBox
    Friend WithEvents ButPrehledOckovanych As Button
    Friend WithEvents DtpDatPrehOckDo As DateTimePicker
    Friend WithEvents DtpDatPrehOckOd As DateTimePicker
    Friend WithEvents LblPrehOckDo As Label
    Friend WithEvents LblPrehOckOd As Label
    Friend WithEvents FrmPrehledPlanovanychOckovani As GroupBox
    Friend WithEvents ButPrehledPlanovanychOckovani As Button
    Friend WithEvents DtpDatPlanOckDo As DateTimePicker
    Friend WithEvents DtpDatPlanOckOd As DateTimePicker
    Friend WithEvents LblPlanOckDo As Label
    Friend WithEvents LblPlanOckOd As Label
    Friend WithEvents ChkPlanOckVyrazeni As CheckBox
    Friend WithEvents ChkPlanOckBezDatumu As CheckBox
    Friend WithEvents FrmPrehledRezRegOck As GroupBox
    Friend WithEvents ChkJeRegistrovan As CheckBox
    Friend WithEvents ButPrehledRezRegOck As Button
    Friend WithEvents DtpDatNarDo As DateTimePicker
    Friend WithEvents DtpDatNarOd As DateTimePicker
    Friend WithEvents LblDatNarDo As Label
    Friend WithEvents LblDatNarOd As Label
    Friend WithEvents LblMaxPocZaz As Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so code reading these two boxes as counts must convert it
    ''' to an integer type.
    ''' </summary>
    Friend WithEvents Txt_MaxPocZaz As NumericUpDown
    Friend WithEvents Txt_VynechPocZaz As NumericUpDown
    Friend WithEvents LblVynechPocZaz As Label
    Friend WithEvents ChkJeNaOckovacimSeznamu As CheckBox
    Friend WithEvents ChkJeRezervovan As CheckBox
    Friend WithEvents Cmb_DleStavuOckovani As ComboBox
    Friend WithEvents LblDleStavuOckovani As Label
    Friend WithEvents ChkRezRegOckBezDatumu As CheckBox
    Friend WithEvents FrmPrehledCovidTestu As GroupBox
    Friend WithEvents ButPrehledCovidTestu As Button
    ''' <summary>
    ''' WinForms lets only one radio button per parent container be checked, so these four are
    ''' mutually exclusive if they share a group box.
    ''' </summary>
    Friend WithEvents RadSeznamIzolaci As RadioButton
    Friend WithEvents RadSeznamKaranten As RadioButton
    Friend WithEvents RadSeznamLabVysledku As RadioButton
    Friend WithEvents RadSeznamZadanek As RadioButton

    ''' <summary>
    ''' Eighteen fonts, three variants for each size from 9 to 14; Dispose below never touches them,
    ''' as they are not in components.
    ''' </summary>
    Private _fnt9 As Font
    Private _fnt9B As Font
    Private _fnt9Bu As Font
    Private _fnt10 As Font
    Private _fnt10B As Font
    Private _fnt10Bu As Font
    Private _fnt11 As Font
    Private _fnt11B As Font
    Private _fnt11Bu As Font
    Private _fnt12 As Font
    Private _fnt12B As Font
    Private _fnt12Bu As Font
    Private _fnt13 As Font
    Private _fnt13B As Font
    Private _fnt13Bu As Font
    Private _fnt14 As Font
    Private _fnt14B As Font
    Private _fnt14Bu As Font

    Private _frmRtb As FormRtb
    Private _pri As String
    Private _jme As String
    Private _nrzp As String
    Private _pcz As String
    Private _idPacIsin As String

    ''' <summary>
    ''' Fixed integer constants shared by every instance; nothing in this declaration reads them.
    ''' </summary>
    Private Const PRight As Integer = 60
    Private Const PLeft As Integer = 2

    ''' <summary>
    ''' Shared, so one NLog logger named after this class serves all form instances.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
