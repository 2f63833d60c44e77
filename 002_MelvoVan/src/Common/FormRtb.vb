Namespace Common
''' <summary>
''' Read-only text report window: the callers fill Rtb (coloured text through the AppendText
''' extension) and show the form.
''' </summary>
Public Class FormRtb
    Inherits Form

    Public WithEvents Rtb As New RichTextBox
    Private WithEvents ButZavrit As New Button

    ''' <summary>
    ''' Sets only the title, so FormInit must still run before the form is shown, because the
    ''' layout, the close button and the read-only Rtb are all built there.
    ''' </summary>
    Public Sub New(ByVal titulek As String)
        Text = titulek
    End Sub

    Public Sub FormInit()
        Name = "FormRtb"
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(900, 650)
        MinimumSize = New Size(400, 300)
        ButZavrit.Text = "&Zavřít"
        ButZavrit.Size = New Size(100, 28)
        ButZavrit.Dock = DockStyle.Bottom
        Rtb.Dock = DockStyle.Fill
        Rtb.ReadOnly = True
        Rtb.BackColor = Color.White
        Rtb.Font = New Font("Courier New", 9)
        Rtb.WordWrap = False
        ' Rtb is added before the button because WinForms docks the last-added control first, so
        ' the button takes the bottom strip and the filling Rtb stays clear of it.
        Controls.Add(Rtb)
        Controls.Add(ButZavrit)
        AcceptButton = ButZavrit
        CancelButton = ButZavrit
    End Sub

    Private Sub ButZavrit_Click(sender As Object, e As EventArgs) Handles ButZavrit.Click
        Close()
    End Sub
End Class
End Namespace
