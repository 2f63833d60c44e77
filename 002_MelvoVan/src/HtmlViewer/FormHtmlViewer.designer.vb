Namespace HtmlViewer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHtmlViewer
    Inherits System.Windows.Forms.Form

    'Formulář přepisuje metodu Dispose, aby vyčistil seznam součástí.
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

    'Vyžadováno Návrhářem formulářů systému Windows
    Private components As System.ComponentModel.IContainer

    'POZNÁMKA: Následující procedura je vyžadovaná Návrhářem formulářů systému Windows
    'Lze ji upravovat pomocí Návrhaeře formulářů systému Windows.  
    'Neupravovat pomocí editoru kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormHtmlViewer))
        Me.CmdTisk = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdNastav = New System.Windows.Forms.Button()
        Me.CmdNahled = New System.Windows.Forms.Button()
        Me.CmdExter = New System.Windows.Forms.Button()
        Me.CmdUloz = New System.Windows.Forms.Button()
        Me.LblCekej = New System.Windows.Forms.Label()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.CmdNacti = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CmdTisk
        '
        Me.CmdTisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdTisk.BackColor = System.Drawing.Color.PaleGreen
        Me.CmdTisk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdTisk.Location = New System.Drawing.Point(517, 312)
        Me.CmdTisk.Name = "CmdTisk"
        Me.CmdTisk.Size = New System.Drawing.Size(80, 25)
        Me.CmdTisk.TabIndex = 0
        Me.CmdTisk.Text = "&Tisk"
        Me.CmdTisk.UseVisualStyleBackColor = False
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdCancel.BackColor = System.Drawing.Color.MistyRose
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdCancel.Location = New System.Drawing.Point(613, 312)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(80, 25)
        Me.CmdCancel.TabIndex = 1
        Me.CmdCancel.Text = "Z&pět"
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'CmdNastav
        '
        Me.CmdNastav.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNastav.BackColor = System.Drawing.Color.LightCyan
        Me.CmdNastav.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdNastav.Location = New System.Drawing.Point(415, 312)
        Me.CmdNastav.Name = "CmdNastav"
        Me.CmdNastav.Size = New System.Drawing.Size(90, 25)
        Me.CmdNastav.TabIndex = 3
        Me.CmdNastav.Text = "Na&stav tisk"
        Me.CmdNastav.UseVisualStyleBackColor = False
        '
        'CmdNahled
        '
        Me.CmdNahled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNahled.BackColor = System.Drawing.Color.LightYellow
        Me.CmdNahled.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdNahled.Location = New System.Drawing.Point(326, 312)
        Me.CmdNahled.Name = "CmdNahled"
        Me.CmdNahled.Size = New System.Drawing.Size(80, 25)
        Me.CmdNahled.TabIndex = 4
        Me.CmdNahled.Text = "&Náhled"
        Me.CmdNahled.UseVisualStyleBackColor = False
        '
        'CmdExter
        '
        Me.CmdExter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdExter.BackColor = System.Drawing.Color.LightCyan
        Me.CmdExter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdExter.Location = New System.Drawing.Point(228, 312)
        Me.CmdExter.Name = "CmdExter"
        Me.CmdExter.Size = New System.Drawing.Size(90, 25)
        Me.CmdExter.TabIndex = 5
        Me.CmdExter.Text = "&Externí prohl."
        Me.CmdExter.UseVisualStyleBackColor = False
        '
        'CmdUloz
        '
        Me.CmdUloz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdUloz.BackColor = System.Drawing.Color.LightCyan
        Me.CmdUloz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CmdUloz.Location = New System.Drawing.Point(128, 312)
        Me.CmdUloz.Name = "CmdUloz"
        Me.CmdUloz.Size = New System.Drawing.Size(90, 25)
        Me.CmdUloz.TabIndex = 6
        Me.CmdUloz.Text = "&Uložit jako"
        Me.CmdUloz.UseVisualStyleBackColor = False
        '
        'LblCekej
        '
        Me.LblCekej.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblCekej.BackColor = System.Drawing.SystemColors.Control
        Me.LblCekej.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCekej.ForeColor = System.Drawing.Color.Navy
        Me.LblCekej.Location = New System.Drawing.Point(24, 14)
        Me.LblCekej.Name = "LblCekej"
        Me.LblCekej.Size = New System.Drawing.Size(620, 142)
        Me.LblCekej.TabIndex = 0
        Me.LblCekej.Text = "Čekejte, probíhá načítání sestavy ..."
        Me.LblCekej.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WB
        '
        Me.WB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WB.Location = New System.Drawing.Point(114, 180)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(268, 90)
        Me.WB.TabIndex = 7
        Me.WB.Visible = False
        '
        'CmdNacti
        '
        Me.CmdNacti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNacti.BackColor = System.Drawing.Color.Gainsboro
        Me.CmdNacti.Location = New System.Drawing.Point(36, 312)
        Me.CmdNacti.Name = "CmdNacti"
        Me.CmdNacti.Size = New System.Drawing.Size(80, 25)
        Me.CmdNacti.TabIndex = 8
        Me.CmdNacti.Text = "Načt&i"
        Me.CmdNacti.UseVisualStyleBackColor = False
        Me.CmdNacti.Visible = False
        '
        'FormHtmlViewer
        '
        Me.AcceptButton = Me.CmdTisk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(700, 346)
        Me.Controls.Add(Me.CmdNacti)
        Me.Controls.Add(Me.WB)
        Me.Controls.Add(Me.LblCekej)
        Me.Controls.Add(Me.CmdUloz)
        Me.Controls.Add(Me.CmdExter)
        Me.Controls.Add(Me.CmdNahled)
        Me.Controls.Add(Me.CmdNastav)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdTisk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormHtmlViewer"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tisk HTML dokladů"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdTisk As Button
    Friend WithEvents CmdCancel As Button
    Friend WithEvents CmdNastav As Button
    Friend WithEvents CmdNahled As Button
    Friend WithEvents CmdExter As Button
    Friend WithEvents CmdUloz As Button
    Friend WithEvents LblCekej As Label
    Friend WithEvents WB As WebBrowser
    Friend WithEvents CmdNacti As Button
End Class
End Namespace
