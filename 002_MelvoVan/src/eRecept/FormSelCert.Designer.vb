Namespace eRecept
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSelCert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSelCert))
        Me.LblOsobniUloziste = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.List = New System.Windows.Forms.ListBox()
        Me.CmdVyber = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.LblJakyCert = New System.Windows.Forms.Label()
        Me.LblCertifikatu = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblOsobniUloziste
        '
        Me.LblOsobniUloziste.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblOsobniUloziste.AutoSize = True
        Me.LblOsobniUloziste.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblOsobniUloziste.Location = New System.Drawing.Point(93, 10)
        Me.LblOsobniUloziste.Name = "LblOsobniUloziste"
        Me.LblOsobniUloziste.Size = New System.Drawing.Size(136, 18)
        Me.LblOsobniUloziste.TabIndex = 0
        Me.LblOsobniUloziste.Text = "Osobní úložiště"
        '
        'Lbl2
        '
        Me.Lbl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl2.ForeColor = System.Drawing.Color.DarkGreen
        Me.Lbl2.Location = New System.Drawing.Point(48, 33)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(445, 14)
        Me.Lbl2.TabIndex = 1
        Me.Lbl2.Text = "(vyberte pozorně kvalifikovaný certifikát, kterým budete podepisovat)"
        '
        'List
        '
        Me.List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.List.ForeColor = System.Drawing.Color.DarkBlue
        Me.List.FormattingEnabled = True
        Me.List.IntegralHeight = False
        Me.List.ItemHeight = 19
        Me.List.Location = New System.Drawing.Point(48, 76)
        Me.List.Name = "List"
        Me.List.Size = New System.Drawing.Size(478, 56)
        Me.List.Sorted = True
        Me.List.TabIndex = 2
        '
        'CmdVyber
        '
        Me.CmdVyber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdVyber.BackColor = System.Drawing.Color.PaleGreen
        Me.CmdVyber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdVyber.Location = New System.Drawing.Point(374, 194)
        Me.CmdVyber.Name = "CmdVyber"
        Me.CmdVyber.Size = New System.Drawing.Size(80, 25)
        Me.CmdVyber.TabIndex = 3
        Me.CmdVyber.Text = "OK"
        Me.CmdVyber.UseVisualStyleBackColor = False
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdCancel.BackColor = System.Drawing.Color.MistyRose
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdCancel.Location = New System.Drawing.Point(474, 196)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(80, 25)
        Me.CmdCancel.TabIndex = 3
        Me.CmdCancel.Text = "Storno"
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'LblJakyCert
        '
        Me.LblJakyCert.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblJakyCert.AutoSize = True
        Me.LblJakyCert.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblJakyCert.ForeColor = System.Drawing.Color.Crimson
        Me.LblJakyCert.Location = New System.Drawing.Point(240, 10)
        Me.LblJakyCert.Name = "LblJakyCert"
        Me.LblJakyCert.Size = New System.Drawing.Size(68, 18)
        Me.LblJakyCert.TabIndex = 0
        Me.LblJakyCert.Text = "AAAAA"
        '
        'LblCertifikatu
        '
        Me.LblCertifikatu.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblCertifikatu.AutoSize = True
        Me.LblCertifikatu.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCertifikatu.Location = New System.Drawing.Point(320, 10)
        Me.LblCertifikatu.Name = "LblCertifikatu"
        Me.LblCertifikatu.Size = New System.Drawing.Size(91, 18)
        Me.LblCertifikatu.TabIndex = 0
        Me.LblCertifikatu.Text = "certifikátů"
        '
        'FormSelCert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(584, 246)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdVyber)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.LblCertifikatu)
        Me.Controls.Add(Me.LblJakyCert)
        Me.Controls.Add(Me.LblOsobniUloziste)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 200)
        Me.Name = "FormSelCert"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblOsobniUloziste As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents List As System.Windows.Forms.ListBox
    Friend WithEvents CmdVyber As System.Windows.Forms.Button
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents LblJakyCert As System.Windows.Forms.Label
    Friend WithEvents LblCertifikatu As System.Windows.Forms.Label
End Class
End Namespace
