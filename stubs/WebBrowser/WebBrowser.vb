' Stand-in for System.Windows.Forms.WebBrowser, whose Mono version has no HTML engine here (it
' never loads a page, so DocumentCompleted never comes). Compiled into the part as source, which
' wins over the framework's type. A plain control, no renderer: it shows and prints the text of the
' page (tags dropped, one line per paragraph, row or <br>) and keeps the members the code calls.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Global.System.Windows.Forms

    Public Class WebBrowser
        Inherits Control

        Private ReadOnly _text As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        Private _html As String = ""
        Private _radky As String() = {}
        Private _radek As Integer

        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
        Public ReadOnly Property ReadyState As WebBrowserReadyState = WebBrowserReadyState.Uninitialized

        Public Sub New()
            Controls.Add(_text)
        End Sub

        ''' <summary>Takes the page; DocumentCompleted follows once the caller's event is done.</summary>
        Public Property DocumentText As String
            Get
                Return _html
            End Get
            Set(value As String)
                _html = If(value, "")
                _radky = Text_Stranky(_html)
                _text.Lines = _radky
                _ReadyState = WebBrowserReadyState.Complete
                AddHandler Application.Idle, AddressOf Po_Nacteni
            End Set
        End Property

        ''' <summary>Loads a local .htm file; another file (a PDF) is only named, about:blank empties.</summary>
        Public Sub Navigate(urlString As String)
            Dim cesta As String = If(urlString, "")
            If Regex.IsMatch(cesta, "\.html?$", RegexOptions.IgnoreCase) AndAlso Global.System.IO.File.Exists(cesta) Then
                DocumentText = Global.System.IO.File.ReadAllText(cesta, Global.System.Text.Encoding.Default)
            Else
                DocumentText = If(cesta = "about:blank", "", WebUtility.HtmlEncode(cesta))
            End If
        End Sub

        Private Sub Po_Nacteni(sender As Object, e As EventArgs)
            RemoveHandler Application.Idle, AddressOf Po_Nacteni
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(New Uri("about:blank")))
        End Sub

        Private Shared Function Text_Stranky(html As String) As String()
            Dim s = Regex.Replace(html, "(?is)<(script|style|head)\b.*?</\1\s*>", "")
            s = Regex.Replace(s, "(?i)<br\s*/?>|</(p|div|tr|h[1-6]|li|table|title)\s*>", vbLf)
            s = Regex.Replace(s, "(?i)</t[dh]\s*>", "  ")
            s = WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
            Return s.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None).Select(Function(r) Regex.Replace(r, "\s+", " ").Trim()).
                Where(Function(r) r.Length > 0).ToArray()
        End Function

        ''' <summary>Prints the text on the default printer, as many pages as it takes.</summary>
        Public Sub Print()
            Using d = Dokument()
                d.PrintController = New StandardPrintController()
                d.Print()
            End Using
        End Sub

        Public Sub ShowPrintDialog()
            Using d = Dokument(), dlg As New PrintDialog With {.Document = d, .UseEXDialog = True}
                If dlg.ShowDialog() = DialogResult.OK Then d.Print()
            End Using
        End Sub

        Public Sub ShowPrintPreviewDialog()
            Using d = Dokument(), dlg As New PrintPreviewDialog With {.Document = d}
                dlg.ShowDialog()
            End Using
        End Sub

        Public Sub ShowPageSetupDialog()
            Using d = Dokument(), dlg As New PageSetupDialog With {.Document = d}
                dlg.ShowDialog()
            End Using
        End Sub

        Public Sub ShowSaveAsDialog()
            Using dlg As New SaveFileDialog With {.Filter = "HTML|*.htm;*.html", .DefaultExt = "htm"}
                If dlg.ShowDialog() = DialogResult.OK Then Global.System.IO.File.WriteAllText(dlg.FileName, _html, Global.System.Text.Encoding.Default)
            End Using
        End Sub

        Private Function Dokument() As PrintDocument
            Dim d As New PrintDocument With {.DocumentName = If(_radky.FirstOrDefault(), "HTML")}
            AddHandler d.BeginPrint, Sub() _radek = 0
            AddHandler d.PrintPage, AddressOf Tisk_Stranky
            Return d
        End Function

        Private Sub Tisk_Stranky(sender As Object, e As PrintPageEventArgs)
            Using f As New Font("Arial", 10)
                Dim y As Single = e.MarginBounds.Top
                Do While _radek < _radky.Length
                    Dim h = e.Graphics.MeasureString(_radky(_radek), f, e.MarginBounds.Width).Height
                    If y + h > e.MarginBounds.Bottom AndAlso y > e.MarginBounds.Top Then Exit Do
                    e.Graphics.DrawString(_radky(_radek), f, Brushes.Black, New RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, e.MarginBounds.Bottom - y))
                    y += h
                    _radek += 1
                Loop
            End Using
            e.HasMorePages = _radek < _radky.Length
        End Sub

    End Class

End Namespace
