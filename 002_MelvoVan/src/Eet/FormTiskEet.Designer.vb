Namespace Eet
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTiskEet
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
        Me.PPC = New System.Windows.Forms.PrintPreviewControl()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdTisk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PPC
        '
        Me.PPC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PPC.Location = New System.Drawing.Point(8, 8)
        Me.PPC.Name = "PPC"
        Me.PPC.Size = New System.Drawing.Size(366, 198)
        Me.PPC.TabIndex = 0
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdCancel.BackColor = System.Drawing.Color.MistyRose
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdCancel.Location = New System.Drawing.Point(292, 228)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(80, 25)
        Me.CmdCancel.TabIndex = 1
        Me.CmdCancel.Text = "Z&pět"
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'CmdTisk
        '
        Me.CmdTisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdTisk.BackColor = System.Drawing.Color.PaleGreen
        Me.CmdTisk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdTisk.Location = New System.Drawing.Point(200, 228)
        Me.CmdTisk.Name = "CmdTisk"
        Me.CmdTisk.Size = New System.Drawing.Size(80, 25)
        Me.CmdTisk.TabIndex = 4
        Me.CmdTisk.Text = "&Tisk"
        Me.CmdTisk.UseVisualStyleBackColor = False
        '
        'FormTiskEet
        '
        Me.AcceptButton = Me.CmdCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(384, 262)
        Me.Controls.Add(Me.CmdTisk)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.PPC)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "FormTiskEet"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tisk dokladu EET"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PPC As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents CmdTisk As System.Windows.Forms.Button
End Class
End Namespace
