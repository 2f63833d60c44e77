Namespace Dpn
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormPdfView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPdfView))
        Me.WBViewer = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'WBViewer
        '
        Me.WBViewer.Location = New System.Drawing.Point(0, 0)
        Me.WBViewer.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WBViewer.Name = "WBViewer"
        Me.WBViewer.Size = New System.Drawing.Size(216, 172)
        Me.WBViewer.TabIndex = 0
        Me.WBViewer.Visible = False
        '
        'FormPdfView
        '
        Me.ClientSize = New System.Drawing.Size(287, 261)
        Me.Controls.Add(Me.WBViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormPdfView"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdCancel As Button
    Friend WithEvents PDFViewer As AxAcroPDFLib.AxAcroPDF
    Friend WithEvents WBViewer As WebBrowser
End Class
End Namespace
