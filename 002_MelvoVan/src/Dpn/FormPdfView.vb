' Shows one file in a window that hosts either an Acrobat ActiveX viewer (view type 0) or a
' WebBrowser control (any other value). The file is addressed by joining the folder path and the
' file name. The constructor only stores these values, so FormInit must be called to create or set
' up the viewer and load the file. Load restores the saved window bounds and Shown reveals the
' chosen viewer. Closing saves the position and size, then disposes the viewer.
Imports System.Diagnostics.CodeAnalysis
Imports NLog
Imports MelvoVan.Common

Namespace Dpn
Public Class FormPdfView
    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger

    Private _cesta As String
    Private _soubor As String

    ''' <summary>
    ''' 0 selects the PDF viewer; every other value selects the web browser.
    ''' </summary>
    Private _typView As Integer

    Public Sub New(ByVal cesta As String, ByVal soubor As String, ByVal typView As Integer)

        ' Tato schůzka je vyžadována Návrhářem
        InitializeComponent()

        ' Přidejte všechny inicializace po volání InitializeComponent().
        _cesta = cesta
        _soubor = soubor
        _typView = typView

    End Sub

    Private Sub CmdCancel_Click([sender] As Object, e As EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FormPdfView_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If _typView = 0 Then
            Me.PDFViewer.Visible = True
        Else
            Me.WBViewer.Visible = True
        End If

        ' Queued window messages are processed before the form is made top-level.
        Call Application.DoEvents()

        Me.SetTopLevel(True)

    End Sub

    Private Sub FormPdfView_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Poz As ClassDekl.TypPoziceOkna
        Dim MaxSize As System.Drawing.Size = Me.MaximumSize
        Dim MinSize As System.Drawing.Size = Me.MinimumSize

        ' Cti_Poz fills Poz and may change the size limits. The limits are applied before
        ' SetBounds, so the form clamps the restored size to them.
        Call ClassFce.Cti_Poz(Me.Name, Poz, 400, 400, MinSize, MaxSize)
        Me.MaximumSize = MaxSize
        Me.MinimumSize = MinSize
        Me.SetBounds(CInt(Poz.Left), CInt(Poz.Top), CInt(Poz.Width), CInt(Poz.Height))
    End Sub

    Public Sub FormInit()
        Try
            If _typView = 0 Then
                Me.Text = "PDFViewer - " & _soubor
                Me.PDFViewer = New AxAcroPDFLib.AxAcroPDF
                Me.PDFViewer.Visible = True
                Me.PDFViewer.TabIndex = 0
                Me.PDFViewer.Dock = DockStyle.Fill
                Me.Controls.Add(Me.PDFViewer)
                ' The path and name are joined with no separator, so _cesta must already end with
                ' one.
                If Me.PDFViewer.LoadFile(_cesta & _soubor) Then
                End If
            Else
                Me.Text = "WebBrowser - " & _soubor
                Me.WBViewer.TabIndex = 0
                Me.WBViewer.Dock = DockStyle.Fill
                Me.WBViewer.Navigate(_cesta & _soubor)

            End If
        Catch ex As Exception
            Logger.Error(ex)
            ' The error is always logged, but the message box appears only when HlaAll is True.
            If GlobalParams.HlaAll = True Then MsgBox(ex.Message, vbCritical, "FormInit")
        End Try
    End Sub

    Private Sub FormPdfView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Call ClassFce.Pis_Poz(Me.Name, Me.Location, Me.Size)
            If _typView = 0 Then
                If IsNothing(Me.PDFViewer) = False Then
                    Call Me.PDFViewer.Dispose()
                    Me.PDFViewer = Nothing
                End If
            Else
                Call WBViewer.Hide()
                ' Navigating to a blank page and pumping messages every 100 ms until the control
                ' reports Complete keeps it from being disposed in the middle of a navigation.
                Call WBViewer.Navigate("about:blank")

                While WBViewer.ReadyState <> WebBrowserReadyState.Complete
                    'let the webbrowser control work asynchronously until the page is loaded
                    Application.DoEvents()
                    Call Threading.Thread.Sleep(100)
                End While

                If IsNothing(Me.WBViewer) = False Then
                    Call Me.WBViewer.Dispose()
                    Me.WBViewer = Nothing
                End If

                Call Threading.Thread.Sleep(100)
            End If
        Catch ex As Exception
            If GlobalParams.HlaAll = True Then MsgBox(ex.Message, vbCritical, Nothing)
        End Try
    End Sub

    Private Sub FormPdfViewFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs before FormClosed, so these bounds are written before Pis_Poz saves the
        ' location and size.
        Call [Common].ClassFce.Pis_FormBound(Me)
    End Sub

End Class
End Namespace
