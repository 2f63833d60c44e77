' Shows one HTML file on disk in the WebBrowser WB and offers print, page setup, preview, save-as,
' reload and open-in-another-program buttons. Load restores the saved window bounds, lays the
' buttons out along the bottom edge and disables them. Shown attaches the completion handler,
' loads the file unless GlobalParams.NactiHtml leaves loading to the reload button, hides the
' waiting label and re-enables the buttons. FormClosed saves the window position. Every handler
' logs exceptions and shows a message box only when GlobalParams.HlaAll is set.
#Region "Import"
Imports NLog
Imports System.ComponentModel
Imports System.Windows.Forms
Imports MelvoVan.Common
Imports Application = System.Windows.Forms.Application

#End Region

Namespace HtmlViewer
Public Class FormHtmlViewer

#Region "Deklarace"

    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

    'Export HTML
    Private _cestaHtm As String = ""
    ''' <summary>
    ''' The file path is _cestaHtm &amp; _souborHtm with no separator added, so the folder must
    ''' already end with one.
    ''' </summary>
    Private _souborHtm As String = ""

#End Region

    ''' <summary>
    ''' Only stores the path parts; nothing is read until Shown or the reload button.
    ''' </summary>
    Public Sub New(inCestaHtm As String, inSouborHtm As String)
        InitializeComponent()
        _cestaHtm = inCestaHtm
        _souborHtm = inSouborHtm

    End Sub

#Region "Events"

    'Pri zruseni
    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Try
            Try
                ' WB is disposed before Close, and the Finally clears the field even if Dispose or
                ' Close throws.
                WB.Dispose()

                Me.Close()
            Catch ex As Exception
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdCancel_Click")
            End Try

        Finally
            WB = Nothing
        End Try
    End Sub

    'Pri tisku
    Private Sub CmdTisk_Click(sender As Object, e As EventArgs) Handles CmdTisk.Click
        Try
            WB.ShowPrintDialog()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdTisk_Click")
        End Try
    End Sub

    'Pri nastaveni tisku
    Private Sub CmdNastav_Click(sender As Object, e As EventArgs) Handles CmdNastav.Click
        Try
            WB.ShowPageSetupDialog()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdNastav_Click")
        End Try
    End Sub

    'Pri nahledu
    Private Sub CmdNahled_Click(sender As Object, e As EventArgs) Handles CmdNahled.Click
        Try
            WB.ShowPrintPreviewDialog()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdNahled_Click")
        End Try
    End Sub

    'Pri externim nahledu
    Private Sub CmdExter_Click(sender As Object, e As EventArgs) Handles CmdExter.Click
        Try
            ' Opens the file on disk through the shell's associated program, so it shows the saved
            ' file, not what WB currently displays.
            System.Diagnostics.Process.Start(_cestaHtm & _souborHtm)

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdExter_Click")
        End Try
    End Sub

    'Pri ulozeni
    Private Sub CmdUloz_Click(sender As Object, e As EventArgs) Handles CmdUloz.Click
        Try
            WB.ShowSaveAsDialog()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdUloz_Click")
        End Try
    End Sub

    'Pri nacteni
    Private Sub CmdNacti_Click(sender As Object, e As EventArgs) Handles CmdNacti.Click
        Try

            Nacti_Soubor()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "CmdNacti_Click")
        End Try
    End Sub

#End Region

#Region "Nacteni"

    'Nacteni stranky
    Private Sub Nacti_Soubor()
        Try
            ' The whole file is read with the system default code page, and setting DocumentText
            ' loads asynchronously, so DocumentCompleted fires later.
            WB.DocumentText = System.IO.File.ReadAllText(_cestaHtm & _souborHtm, System.Text.Encoding.Default)

            Application.DoEvents()

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacti_Soubor")
        End Try
    End Sub

#End Region

#Region "Po nacteni"

    ''' <summary>
    ''' Shared, so it works only through the sender; it pumps messages until the browser reports
    ''' Complete and then makes it visible.
    ''' </summary>
    Private Shared Sub DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)
        Try
            Dim browser As WebBrowser = DirectCast(sender, WebBrowser)

            While browser.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            End While

            If browser.ReadyState = WebBrowserReadyState.Complete Then
                browser.Visible = True
            End If

            browser = Nothing
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "DocumentCompleted")
        End Try
    End Sub

    Private Sub FormWebBrowser_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()

            ' Attached before the first load so that load's completion reaches the handler.
            AddHandler WB.DocumentCompleted, AddressOf DocumentCompleted

            'Nacti rucne?
            If Not GlobalParams.NactiHtml Then
                'Ne
                Nacti_Soubor()

            End If

            ' The label covering WB is hidden once loading has been started.
            LblCekej.Visible = False
            Application.DoEvents()

            'Odemknuti
            For Each c As Control In Me.Controls
                If TypeOf (c) Is Button Then
                    c.Enabled = True
                End If
            Next
            Application.DoEvents()

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormWebBrowser_Shown")
        End Try
    End Sub

#End Region

#Region "Events - Load"

    Private Sub FormWebBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim poz As ClassDekl.TypPoziceOkna

            'Navic v pravo podle sirky
            Cti_Poz(UCase(Name), poz, 685, 400, MinimumSize, MaximumSize)

            ' Applies the bounds that Cti_Poz filled in for the upper-cased form name, passing
            ' 685, 400 and the size limits.
            Me.SetBounds(CInt(poz.Left), CInt(poz.Top), CInt(poz.Width), CInt(poz.Height))

            ' Anchors the cancel button to the bottom-right corner. With a client area of 800x600
            ' and a 75x23 button, it lands at (711, 564).
            CmdCancel.Location = New Point(ClientSize.Width - CmdCancel.Width - 14, ClientSize.Height - CmdCancel.Height - 13)

            ' Each button sits 8 pixels left of the previous one on the same row; a 75-wide
            ' CmdTisk lands at x = 711 - 75 - 8 = 628.
            CmdTisk.Location = New Point(CmdCancel.Left - CmdTisk.Width - 8, CmdCancel.Top)
            CmdNastav.Location = New Point(CmdTisk.Left - CmdNastav.Width - 8, CmdCancel.Top)
            CmdNahled.Location = New Point(CmdNastav.Left - CmdNahled.Width - 8, CmdCancel.Top)
            CmdExter.Location = New Point(CmdNahled.Left - CmdExter.Width - 8, CmdCancel.Top)
            CmdUloz.Location = New Point(CmdExter.Left - CmdUloz.Width - 8, CmdCancel.Top)
            CmdNacti.Location = New Point(CmdUloz.Left - CmdNacti.Width - 8, CmdCancel.Top)

            'Navic v pravo podle sirky
            Dim l As Integer = 1
            ' WB fills the area above the button row. With a 600-high client area it is 600 - 23 -
            ' 28 = 549 high, ending at 550, above the buttons at 564. LblCekej gets the same
            ' bounds so it covers WB while waiting.
            WB.SetBounds(l, l, ClientSize.Width - l, ClientSize.Height - CmdCancel.Height - 13 - 15)
            LblCekej.SetBounds(l, l, ClientSize.Width - l, ClientSize.Height - CmdCancel.Height - 13 - 15)
            LblCekej.Refresh()

            Application.DoEvents()

            'Zamknuti
            For Each c As Control In Me.Controls
                If TypeOf (c) Is Button Then
                    c.Enabled = False
                End If
            Next

            ' The reload button appears only in manual-load mode.
            If GlobalParams.NactiHtml Then CmdNacti.Visible = True
            Application.DoEvents()

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormWebBrowser_Load")
        End Try
    End Sub

#End Region

#Region "Ulozeni pozice"

    Private Sub FormWebBrowser_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The location and size stored here are what Cti_Poz reads on the next Load.
            Pis_Poz(Me.Name, Me.Location, Me.Size)

        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormWebBrowser_FormClosed")
        End Try
    End Sub

#End Region

End Class
End Namespace
