Namespace HtmlViewer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHtmlPrint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LblCekej = New System.Windows.Forms.Label()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.Tmr = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'LblCekej
        '
        Me.LblCekej.BackColor = System.Drawing.Color.White
        Me.LblCekej.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCekej.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCekej.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCekej.ForeColor = System.Drawing.Color.Navy
        Me.LblCekej.Location = New System.Drawing.Point(0, 0)
        Me.LblCekej.Name = "LblCekej"
        Me.LblCekej.Size = New System.Drawing.Size(320, 90)
        Me.LblCekej.TabIndex = 0
        Me.LblCekej.Text = "Čekejte, probíhá tisk  ..."
        Me.LblCekej.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WB
        '
        Me.WB.Location = New System.Drawing.Point(221, 19)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(40, 20)
        Me.WB.TabIndex = 1
        Me.WB.Visible = False
        '
        'FormWbTisk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 90)
        Me.Controls.Add(Me.WB)
        Me.Controls.Add(Me.LblCekej)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormWbTisk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblCekej As Label
    Friend WithEvents WB As WebBrowser
    Friend WithEvents Tmr As System.Windows.Forms.Timer
End Class
End Namespace
