' Stand-in for AxAcroPDFLib.AxAcroPDF, the interop control of the Adobe Reader ActiveX viewer (Windows
' only, served by no registry). A plain control: no PDF renderer, it names the file it was given.
Imports System.Drawing
Imports System.Windows.Forms

Namespace AxAcroPDFLib

    Public Class AxAcroPDF
        Inherits Control

        Public Sub New()
            BackColor = SystemColors.Window
        End Sub

        ''' <summary>Takes the file to show; False when it does not exist.</summary>
        Public Function LoadFile(ByVal fileName As String) As Boolean
            Text = fileName
            Invalidate()
            Return File.Exists(fileName)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub
    End Class

End Namespace
