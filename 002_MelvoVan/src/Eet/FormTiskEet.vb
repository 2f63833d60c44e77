' Previews a caller-supplied PrintDocument in a window whose bounds are restored on load and saved
' on close. The constructor only stores the document and a copy count; the document reaches the
' preview control only when FromInit runs. Printing puts the copy count into ClassEet.GPocKopii,
' then prints the same document and closes the form, even if printing fails.
Imports System.Drawing.Printing
Imports MelvoVan.Common
Imports NLog

Namespace Eet
Public Class FormTiskEet

    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger
    Private _lokpDoc As PrintDocument
    Private _numOfCopies As Integer

    Sub New(ByRef inpDoc As PrintDocument, numOfCopies As integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _lokpDoc = inpDoc
        _numOfCopies = numOfCopies
    End Sub

    Private Sub FormTiskEet_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub FormTiskEet_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Pozice As ClassDekl.TypPoziceOkna

        ' Cti_Poz fills Pozice for the form's Name, and the result becomes the window bounds.
        ClassFce.Cti_Poz(Name, pozice, 400, 300, MinimumSize, MaximumSize)
        SetBounds(pozice.Left, pozice.Top, pozice.Width, pozice.Height)
    End Sub

    'Inicializace Uzivatelske formulare
    Public Sub FromInit()

        Try

            'Umisteni cudlat "OK" a "Zrusit"
            CmdCancel.Location = New Point(ClientSize.Width - CmdCancel.Width - 14, ClientSize.Height - CmdCancel.Height - 13)
            CmdTisk.Location = New Point(CmdCancel.Left - CmdTisk.Width - 16, CmdCancel.Top)

            'Nastavi velikost oblasti prohlizeni.
            With PPC
                .Name = "PrintPreviewControl1"
                ' The preview fills the client area except the bottom 50 pixels, which hold the
                ' buttons.
                .SetBounds(0, 0, ClientSize.Width - 0, ClientSize.Height - 50)
                .Document = _lokpDoc
                .Zoom = 1.1
                .UseAntiAlias = True
            End With

        Catch ex As Exception

            Logger.Error(ex)
            ' The message box appears only when GlobalParams.HlaAll is set; otherwise the error is
            ' only logged.
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FromInit")

        End Try

    End Sub

    Private Sub FormTiskEet_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed

        Try

            ' The saved location and size are what Cti_Poz reads on the next load under the same
            ' Name.
            ClassFce.Pis_Poz(Name, Location, Size)

        Catch ex As Exception

            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormTiskEet_Closed")

        End Try

    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Close()
    End Sub

    Private Sub CmdTisk_Click(sender As Object, e As EventArgs) Handles CmdTisk.Click
        Try
            ' The copy count is set before Print is called.
            ClassEet.GPocKopii = _numOfCopies
            ' Mono's preview control leaves its preview controller on the document: print to the printer again.
            _lokpDoc.PrintController = New StandardPrintController()
            _lokpDoc.Print()
            Close()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdTisk_Click")
            ' The form closes after a failure too, so no retry happens from this window.
            Close()
        End Try
    End Sub

End Class
End Namespace
