<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAUpd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAUpd))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.LblProc = New System.Windows.Forms.Label()
        Me.LblKbCas = New System.Windows.Forms.Label()
        Me.LblHlaCopy = New System.Windows.Forms.Label()
        Me.LblBytes = New System.Windows.Forms.Label()
        Me.LblSoub = New System.Windows.Forms.Label()
        Me.LblHlaMin = New System.Windows.Forms.Label()
        Me.LblHlaska = New System.Windows.Forms.Label()
        Me.LblCekejte = New System.Windows.Forms.Label()
        Me.LblQuadeDex = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LblCaption = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PBar)
        Me.Panel1.Controls.Add(Me.LblProc)
        Me.Panel1.Controls.Add(Me.LblKbCas)
        Me.Panel1.Controls.Add(Me.LblHlaCopy)
        Me.Panel1.Controls.Add(Me.LblBytes)
        Me.Panel1.Controls.Add(Me.LblSoub)
        Me.Panel1.Controls.Add(Me.LblHlaMin)
        Me.Panel1.Controls.Add(Me.LblHlaska)
        Me.Panel1.Controls.Add(Me.LblCekejte)
        Me.Panel1.Controls.Add(Me.LblQuadeDex)
        Me.Panel1.Controls.Add(Me.PicLogo)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(550, 280)
        Me.Panel1.TabIndex = 0
        '
        'PBar
        '
        Me.PBar.Location = New System.Drawing.Point(34, 196)
        Me.PBar.Name = "PBar"
        Me.PBar.Size = New System.Drawing.Size(470, 16)
        Me.PBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBar.TabIndex = 11
        Me.PBar.Visible = False
        '
        'LblProc
        '
        Me.LblProc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblProc.AutoSize = True
        Me.LblProc.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblProc.ForeColor = System.Drawing.Color.Navy
        Me.LblProc.Location = New System.Drawing.Point(222, 218)
        Me.LblProc.Name = "LblProc"
        Me.LblProc.Size = New System.Drawing.Size(16, 12)
        Me.LblProc.TabIndex = 10
        Me.LblProc.Text = "%"
        Me.LblProc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblProc.Visible = False
        '
        'LblKbCas
        '
        Me.LblKbCas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblKbCas.AutoSize = True
        Me.LblKbCas.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblKbCas.ForeColor = System.Drawing.Color.Navy
        Me.LblKbCas.Location = New System.Drawing.Point(138, 218)
        Me.LblKbCas.Name = "LblKbCas"
        Me.LblKbCas.Size = New System.Drawing.Size(53, 12)
        Me.LblKbCas.TabIndex = 9
        Me.LblKbCas.Text = "LblKbCas"
        Me.LblKbCas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblKbCas.Visible = False
        '
        'LblHlaCopy
        '
        Me.LblHlaCopy.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblHlaCopy.AutoSize = True
        Me.LblHlaCopy.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHlaCopy.ForeColor = System.Drawing.Color.Navy
        Me.LblHlaCopy.Location = New System.Drawing.Point(30, 218)
        Me.LblHlaCopy.Name = "LblHlaCopy"
        Me.LblHlaCopy.Size = New System.Drawing.Size(70, 12)
        Me.LblHlaCopy.TabIndex = 8
        Me.LblHlaCopy.Text = "Kopírování... "
        Me.LblHlaCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblHlaCopy.Visible = False
        '
        'LblBytes
        '
        Me.LblBytes.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblBytes.AutoSize = True
        Me.LblBytes.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBytes.ForeColor = System.Drawing.Color.Navy
        Me.LblBytes.Location = New System.Drawing.Point(466, 176)
        Me.LblBytes.Name = "LblBytes"
        Me.LblBytes.Size = New System.Drawing.Size(33, 12)
        Me.LblBytes.TabIndex = 7
        Me.LblBytes.Text = "bytes"
        Me.LblBytes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblBytes.Visible = False
        '
        'LblSoub
        '
        Me.LblSoub.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblSoub.AutoSize = True
        Me.LblSoub.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSoub.ForeColor = System.Drawing.Color.Navy
        Me.LblSoub.Location = New System.Drawing.Point(32, 176)
        Me.LblSoub.Name = "LblSoub"
        Me.LblSoub.Size = New System.Drawing.Size(39, 12)
        Me.LblSoub.TabIndex = 6
        Me.LblSoub.Text = "soubor"
        Me.LblSoub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSoub.Visible = False
        '
        'LblHlaMin
        '
        Me.LblHlaMin.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblHlaMin.AutoSize = True
        Me.LblHlaMin.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHlaMin.ForeColor = System.Drawing.Color.Navy
        Me.LblHlaMin.Location = New System.Drawing.Point(136, 140)
        Me.LblHlaMin.Name = "LblHlaMin"
        Me.LblHlaMin.Size = New System.Drawing.Size(264, 13)
        Me.LblHlaMin.TabIndex = 5
        Me.LblHlaMin.Text = "(strpení, operace může trvat i několik minut)"
        Me.LblHlaMin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblHlaMin.Visible = False
        '
        'LblHlaska
        '
        Me.LblHlaska.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblHlaska.AutoSize = True
        Me.LblHlaska.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHlaska.ForeColor = System.Drawing.Color.Navy
        Me.LblHlaska.Location = New System.Drawing.Point(108, 116)
        Me.LblHlaska.Name = "LblHlaska"
        Me.LblHlaska.Size = New System.Drawing.Size(357, 14)
        Me.LblHlaska.TabIndex = 4
        Me.LblHlaska.Text = "probíhá kontrola aktualizací číselníků a programů . . ."
        Me.LblHlaska.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCekejte
        '
        Me.LblCekejte.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblCekejte.AutoSize = True
        Me.LblCekejte.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCekejte.ForeColor = System.Drawing.Color.Navy
        Me.LblCekejte.Location = New System.Drawing.Point(252, 95)
        Me.LblCekejte.Name = "LblCekejte"
        Me.LblCekejte.Size = New System.Drawing.Size(111, 14)
        Me.LblCekejte.TabIndex = 3
        Me.LblCekejte.Text = "Čekejte, prosím"
        Me.LblCekejte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblQuadeDex
        '
        Me.LblQuadeDex.AutoSize = True
        Me.LblQuadeDex.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblQuadeDex.ForeColor = System.Drawing.Color.Navy
        Me.LblQuadeDex.Location = New System.Drawing.Point(63, 49)
        Me.LblQuadeDex.Name = "LblQuadeDex"
        Me.LblQuadeDex.Size = New System.Drawing.Size(182, 18)
        Me.LblQuadeDex.TabIndex = 2
        Me.LblQuadeDex.Text = "© QuadeDex, s.r.o. - "
        '
        'PicLogo
        '
        Me.PicLogo.Image = Global.AutoUpdate.My.Resources.Resources.QuadeDex512
        Me.PicLogo.Location = New System.Drawing.Point(9, 39)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(45, 45)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 1
        Me.PicLogo.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel2.Controls.Add(Me.LblCaption)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(548, 28)
        Me.Panel2.TabIndex = 0
        '
        'LblCaption
        '
        Me.LblCaption.AutoSize = True
        Me.LblCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCaption.Location = New System.Drawing.Point(8, 5)
        Me.LblCaption.Name = "LblCaption"
        Me.LblCaption.Size = New System.Drawing.Size(355, 13)
        Me.LblCaption.TabIndex = 0
        Me.LblCaption.Text = "Internetová aktualizace číselníků a programů série MedicalW"
        Me.LblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormAUpd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 280)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(550, 280)
        Me.Name = "FormAUpd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AutoUpdate(Running)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PicLogo As PictureBox
    Friend WithEvents LblCaption As Label
    Friend WithEvents LblQuadeDex As Label
    Friend WithEvents LblCekejte As Label
    Friend WithEvents LblHlaska As Label
    Friend WithEvents LblHlaMin As Label
    Friend WithEvents LblSoub As Label
    Friend WithEvents LblBytes As Label
    Friend WithEvents LblHlaCopy As Label
    Friend WithEvents LblKbCas As Label
    Friend WithEvents LblProc As Label
    Friend WithEvents PBar As ProgressBar
End Class
