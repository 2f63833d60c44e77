<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAUpdError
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAUpdError))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblPokyn = New System.Windows.Forms.Label()
        Me.LblHlaska2 = New System.Windows.Forms.Label()
        Me.LblHlaska1 = New System.Windows.Forms.Label()
        Me.LblCaption = New System.Windows.Forms.Label()
        Me.PicStop = New System.Windows.Forms.PictureBox()
        Me.PicCross = New System.Windows.Forms.PictureBox()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.PicStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LblPokyn)
        Me.Panel1.Controls.Add(Me.LblHlaska2)
        Me.Panel1.Controls.Add(Me.LblHlaska1)
        Me.Panel1.Controls.Add(Me.LblCaption)
        Me.Panel1.Controls.Add(Me.PicStop)
        Me.Panel1.Controls.Add(Me.PicCross)
        Me.Panel1.Controls.Add(Me.CmdCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(550, 180)
        Me.Panel1.TabIndex = 2
        '
        'LblPokyn
        '
        Me.LblPokyn.AutoSize = True
        Me.LblPokyn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPokyn.Location = New System.Drawing.Point(258, 108)
        Me.LblPokyn.Name = "LblPokyn"
        Me.LblPokyn.Size = New System.Drawing.Size(58, 13)
        Me.LblPokyn.TabIndex = 8
        Me.LblPokyn.Text = "LblPokyn"
        Me.LblPokyn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblHlaska2
        '
        Me.LblHlaska2.AutoSize = True
        Me.LblHlaska2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHlaska2.Location = New System.Drawing.Point(249, 83)
        Me.LblHlaska2.Name = "LblHlaska2"
        Me.LblHlaska2.Size = New System.Drawing.Size(78, 13)
        Me.LblHlaska2.TabIndex = 7
        Me.LblHlaska2.Text = "LblHlaska2"
        Me.LblHlaska2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblHlaska1
        '
        Me.LblHlaska1.AutoSize = True
        Me.LblHlaska1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHlaska1.Location = New System.Drawing.Point(252, 62)
        Me.LblHlaska1.Name = "LblHlaska1"
        Me.LblHlaska1.Size = New System.Drawing.Size(78, 13)
        Me.LblHlaska1.TabIndex = 6
        Me.LblHlaska1.Text = "LblHlaska1"
        Me.LblHlaska1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCaption
        '
        Me.LblCaption.AutoSize = True
        Me.LblCaption.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCaption.Location = New System.Drawing.Point(60, 17)
        Me.LblCaption.Name = "LblCaption"
        Me.LblCaption.Size = New System.Drawing.Size(56, 16)
        Me.LblCaption.TabIndex = 5
        Me.LblCaption.Text = "Label1"
        Me.LblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicStop
        '
        Me.PicStop.Image = My.Resources.Resources.Chat
        Me.PicStop.InitialImage = CType(resources.GetObject("PicStop.InitialImage"), System.Drawing.Image)
        Me.PicStop.Location = New System.Drawing.Point(8, 8)
        Me.PicStop.Name = "PicStop"
        Me.PicStop.Size = New System.Drawing.Size(40, 40)
        Me.PicStop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStop.TabIndex = 4
        Me.PicStop.TabStop = False
        '
        'PicCross
        '
        Me.PicCross.Image = My.Resources.Resources.Cross
        Me.PicCross.Location = New System.Drawing.Point(526, 10)
        Me.PicCross.Name = "PicCross"
        Me.PicCross.Size = New System.Drawing.Size(15, 15)
        Me.PicCross.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCross.TabIndex = 3
        Me.PicCross.TabStop = False
        '
        'CmdCancel
        '
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdCancel.ForeColor = System.Drawing.Color.Black
        Me.CmdCancel.Location = New System.Drawing.Point(230, 130)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(80, 25)
        Me.CmdCancel.TabIndex = 2
        Me.CmdCancel.TabStop = False
        Me.CmdCancel.Text = "&Konec"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'FormAUpdError
        '
        Me.AcceptButton = Me.CmdCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(550, 180)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormAUpdError"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PicCross As System.Windows.Forms.PictureBox
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents PicStop As System.Windows.Forms.PictureBox
    Friend WithEvents LblCaption As System.Windows.Forms.Label
    Friend WithEvents LblHlaska1 As System.Windows.Forms.Label
    Friend WithEvents LblHlaska2 As System.Windows.Forms.Label
    Friend WithEvents LblPokyn As System.Windows.Forms.Label
End Class
