' Loads an HTML file into the form's WebBrowser after the form is shown, prints it the requested
' number of times once loading completes, and closes the form after the timer has ticked twenty
' times. The constructor stores the path, file name and copy count in Shared fields, which the
' Shown, DocumentCompleted and Tick handlers read. The calls run in a fixed order: construction,
' then Shown (attaches the completion handler and starts loading), then DocumentCompleted (prints
' and starts Tmr), then Tmr_Tick.
Imports System.IO
Imports NLog

Namespace HtmlViewer
Public Class FormHtmlPrint
    Private Shared ReadOnly Logger As NLog.Logger = LogManager.GetCurrentClassLogger
    ''' <summary>
    ''' Directory part of the HTML path, joined to _souborHtm by plain string concatenation, so it
    ''' has to carry its own trailing separator.
    ''' </summary>
    Private Shared _cestaHtm As String = ""
    Private Shared _souborHtm As String = ""
    Private Shared _second As Integer
    ''' <summary>
    ''' With zero or a negative value the print loop body never runs, but the close timer is still
    ''' started.
    ''' </summary>
    Private Shared _copies As Integer
    Private Shared _startTime As Date

    Public Sub New(cestaHtm As String, souborHtm As String, copies As Integer)
        InitializeComponent()
        _cestaHtm = cestaHtm
        _souborHtm = souborHtm
        _copies = copies
    End Sub

    ''' <summary>
    ''' Attached in the Shown handler rather than by Handles, so it only fires for the document set
    ''' there.
    ''' </summary>
    Private Sub DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)
        Try
            Dim WB As WebBrowser = DirectCast(sender, WebBrowser)

            ' Pumps window messages until the browser reports Complete, so Print is never called
            ' on a partly loaded page.
            Do Until WB.ReadyState = WebBrowserReadyState.Complete
                Application.DoEvents()
            Loop

            ' Prints the page _copies times, then the timer closes the form.
            If WB.ReadyState = WebBrowserReadyState.Complete Then
                For i As Integer = 1 To _copies
                    WB.Print()
                Next
                Tmr.Start()
            End If
            WB = Nothing

            Application.DoEvents()
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then
                MsgBox(ex.Message, vbCritical, "DocumentCompleted")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The handler is attached before DocumentText is assigned so the completion of this load
    ''' cannot be missed; any failure while reading the file closes the form at once.
    ''' </summary>
    Private Sub FormWbTisk_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            Application.DoEvents()
            _startTime = DateTime.Now
            Application.DoEvents()
            AddHandler WB.DocumentCompleted, AddressOf DocumentCompleted
            ' Read with the system default ANSI code page, so the file must be saved in that
            ' encoding for accented characters to survive.
            WB.DocumentText = File.ReadAllText(_cestaHtm + _souborHtm, System.Text.Encoding.Default)
        Catch ex As Exception
            Logger.Error(ex)
            If Common.GlobalParams.HlaAll Then
                MsgBox(ex.Message, vbCritical, "FormWbTisk_Shown")
            End If
            Me.Close()
        End Try
    End Sub

    Private Sub FormWBTisk_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The form closes only after twenty ticks, so how long it stays open depends on Tmr.Interval.
    ''' </summary>
    Private Sub Tmr_Tick(sender As Object, e As EventArgs) Handles Tmr.Tick
        _second += 1

        If _second >= 20 Then
            Tmr.Stop()
            Me.Close()
        End If
    End Sub

End Class
End Namespace
