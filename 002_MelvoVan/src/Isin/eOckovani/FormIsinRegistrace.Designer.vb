Namespace Isin.eOckovani
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormIsinRegistrace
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormIsinRegistrace))
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButRegistracePacienta = New System.Windows.Forms.Button()
        Me.Lbl_Pacos = New System.Windows.Forms.Label()
        Me.ButOdebratPacienta = New System.Windows.Forms.Button()
        Me.DtpDatOckovani = New System.Windows.Forms.DateTimePicker()
        Me.LblDatOckovani = New System.Windows.Forms.Label()
        Me.ButZmenitDatPlanOcko = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.BackColor = System.Drawing.Color.MistyRose
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButCancel.Location = New System.Drawing.Point(192, 219)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(80, 25)
        Me.ButCancel.TabIndex = 7
        Me.ButCancel.Text = "Z&pět"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'ButRegistracePacienta
        '
        Me.ButRegistracePacienta.BackColor = System.Drawing.Color.PaleGreen
        Me.ButRegistracePacienta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButRegistracePacienta.Location = New System.Drawing.Point(20, 108)
        Me.ButRegistracePacienta.Name = "ButRegistracePacienta"
        Me.ButRegistracePacienta.Size = New System.Drawing.Size(244, 25)
        Me.ButRegistracePacienta.TabIndex = 6
        Me.ButRegistracePacienta.Text = "Přidat pacienta na očkovací seznam"
        Me.ButRegistracePacienta.UseVisualStyleBackColor = False
        '
        'Lbl_Pacos
        '
        Me.Lbl_Pacos.AutoSize = True
        Me.Lbl_Pacos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Pacos.ForeColor = System.Drawing.Color.Blue
        Me.Lbl_Pacos.Location = New System.Drawing.Point(24, 16)
        Me.Lbl_Pacos.Name = "Lbl_Pacos"
        Me.Lbl_Pacos.Size = New System.Drawing.Size(46, 16)
        Me.Lbl_Pacos.TabIndex = 32
        Me.Lbl_Pacos.Text = "Pacoš"
        '
        'ButOdebratPacienta
        '
        Me.ButOdebratPacienta.BackColor = System.Drawing.Color.PaleGreen
        Me.ButOdebratPacienta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButOdebratPacienta.Location = New System.Drawing.Point(20, 144)
        Me.ButOdebratPacienta.Name = "ButOdebratPacienta"
        Me.ButOdebratPacienta.Size = New System.Drawing.Size(244, 25)
        Me.ButOdebratPacienta.TabIndex = 5
        Me.ButOdebratPacienta.Text = "Odebrat pacienta z očkovacího seznamu"
        Me.ButOdebratPacienta.UseVisualStyleBackColor = False
        '
        'DtpDatOckovani
        '
        Me.DtpDatOckovani.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.DtpDatOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DtpDatOckovani.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatOckovani.Location = New System.Drawing.Point(131, 72)
        Me.DtpDatOckovani.Name = "DtpDatOckovani"
        Me.DtpDatOckovani.Size = New System.Drawing.Size(138, 21)
        Me.DtpDatOckovani.TabIndex = 3
        Me.DtpDatOckovani.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'LblDatOckovani
        '
        Me.LblDatOckovani.AutoSize = True
        Me.LblDatOckovani.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblDatOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDatOckovani.ForeColor = System.Drawing.Color.Navy
        Me.LblDatOckovani.Location = New System.Drawing.Point(29, 77)
        Me.LblDatOckovani.Name = "LblDatOckovani"
        Me.LblDatOckovani.Size = New System.Drawing.Size(98, 15)
        Me.LblDatOckovani.TabIndex = 5
        Me.LblDatOckovani.Text = "Datum očkování:"
        Me.LblDatOckovani.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButZmenitDatPlanOcko
        '
        Me.ButZmenitDatPlanOcko.BackColor = System.Drawing.Color.PaleGreen
        Me.ButZmenitDatPlanOcko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButZmenitDatPlanOcko.Location = New System.Drawing.Point(20, 178)
        Me.ButZmenitDatPlanOcko.Name = "ButZmenitDatPlanOcko"
        Me.ButZmenitDatPlanOcko.Size = New System.Drawing.Size(244, 25)
        Me.ButZmenitDatPlanOcko.TabIndex = 4
        Me.ButZmenitDatPlanOcko.Text = "Změnit datum plánovaného očkování"
        Me.ButZmenitDatPlanOcko.UseVisualStyleBackColor = False
        '
        'FormIsinRegistrace
        '
        Me.AcceptButton = Me.ButCancel
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(287, 257)
        Me.Controls.Add(Me.ButZmenitDatPlanOcko)
        Me.Controls.Add(Me.LblDatOckovani)
        Me.Controls.Add(Me.DtpDatOckovani)
        Me.Controls.Add(Me.Lbl_Pacos)
        Me.Controls.Add(Me.ButOdebratPacienta)
        Me.Controls.Add(Me.ButRegistracePacienta)
        Me.Controls.Add(Me.ButCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormIsinRegistrace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButRegistracePacienta As System.Windows.Forms.Button
    Friend WithEvents Lbl_Pacos As System.Windows.Forms.Label
    Friend WithEvents ButOdebratPacienta As System.Windows.Forms.Button
    Friend WithEvents DtpDatOckovani As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDatOckovani As Windows.Forms.Label
    Friend WithEvents ButZmenitDatPlanOcko As Windows.Forms.Button
End Class
End Namespace
