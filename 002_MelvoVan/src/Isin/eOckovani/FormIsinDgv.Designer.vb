Namespace Isin.eOckovani
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormIsinDgv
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormIsinDgv))
        Me.Dgv = New System.Windows.Forms.DataGridView()
        Me.ButAktualizaceOckovani = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.Txt_Filter = New System.Windows.Forms.TextBox()
        Me.LblFilter = New System.Windows.Forms.Label()
        Me.LblCekej = New System.Windows.Forms.Label()
        Me.ButTisk = New System.Windows.Forms.Button()
        Me.ButZaznamOckovani = New System.Windows.Forms.Button()
        Me.ButVypisOckovani = New System.Windows.Forms.Button()
        Me.ButZrusitOckovani = New System.Windows.Forms.Button()
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dgv
        '
        Me.Dgv.AllowUserToAddRows = False
        Me.Dgv.AllowUserToDeleteRows = False
        Me.Dgv.AllowUserToResizeRows = False
        Me.Dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Dgv.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.Dgv.ColumnHeadersHeight = 22
        Me.Dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Dgv.EnableHeadersVisualStyles = False
        Me.Dgv.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.Dgv.Location = New System.Drawing.Point(16, 10)
        Me.Dgv.Name = "Dgv"
        Me.Dgv.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.Dgv.RowHeadersWidth = 22
        Me.Dgv.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv.Size = New System.Drawing.Size(1020, 316)
        Me.Dgv.TabIndex = 0
        '
        'ButAktualizaceOckovani
        '
        Me.ButAktualizaceOckovani.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButAktualizaceOckovani.BackColor = System.Drawing.Color.PaleGreen
        Me.ButAktualizaceOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButAktualizaceOckovani.Location = New System.Drawing.Point(660, 364)
        Me.ButAktualizaceOckovani.Name = "ButAktualizaceOckovani"
        Me.ButAktualizaceOckovani.Size = New System.Drawing.Size(208, 25)
        Me.ButAktualizaceOckovani.TabIndex = 15
        Me.ButAktualizaceOckovani.Text = "&Aktualizace očkování do kartotéky"
        Me.ButAktualizaceOckovani.UseVisualStyleBackColor = False
        Me.ButAktualizaceOckovani.Visible = False
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.BackColor = System.Drawing.Color.MistyRose
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButCancel.Location = New System.Drawing.Point(955, 364)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(80, 25)
        Me.ButCancel.TabIndex = 14
        Me.ButCancel.Text = "Z&pět"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'Txt_Filter
        '
        Me.Txt_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Filter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Filter.ForeColor = System.Drawing.Color.DarkBlue
        Me.Txt_Filter.Location = New System.Drawing.Point(92, 366)
        Me.Txt_Filter.Name = "Txt_Filter"
        Me.Txt_Filter.Size = New System.Drawing.Size(119, 21)
        Me.Txt_Filter.TabIndex = 16
        '
        'LblFilter
        '
        Me.LblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblFilter.AutoSize = True
        Me.LblFilter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFilter.Location = New System.Drawing.Point(16, 368)
        Me.LblFilter.Name = "LblFilter"
        Me.LblFilter.Size = New System.Drawing.Size(62, 16)
        Me.LblFilter.TabIndex = 17
        Me.LblFilter.Text = "Vyhledat:"
        '
        'LblCekej
        '
        Me.LblCekej.AutoSize = True
        Me.LblCekej.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCekej.ForeColor = System.Drawing.Color.Navy
        Me.LblCekej.Location = New System.Drawing.Point(236, 152)
        Me.LblCekej.Name = "LblCekej"
        Me.LblCekej.Size = New System.Drawing.Size(105, 16)
        Me.LblCekej.TabIndex = 18
        Me.LblCekej.Text = "Ještě chvilku ..."
        Me.LblCekej.Visible = False
        '
        'ButTisk
        '
        Me.ButTisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButTisk.BackColor = System.Drawing.Color.PaleGreen
        Me.ButTisk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButTisk.Location = New System.Drawing.Point(876, 364)
        Me.ButTisk.Name = "ButTisk"
        Me.ButTisk.Size = New System.Drawing.Size(72, 25)
        Me.ButTisk.TabIndex = 19
        Me.ButTisk.Text = "&Tisk"
        Me.ButTisk.UseVisualStyleBackColor = False
        '
        'ButZaznamOckovani
        '
        Me.ButZaznamOckovani.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButZaznamOckovani.BackColor = System.Drawing.Color.PaleGreen
        Me.ButZaznamOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButZaznamOckovani.Location = New System.Drawing.Point(534, 364)
        Me.ButZaznamOckovani.Name = "ButZaznamOckovani"
        Me.ButZaznamOckovani.Size = New System.Drawing.Size(120, 25)
        Me.ButZaznamOckovani.TabIndex = 20
        Me.ButZaznamOckovani.Text = "&Záznam očkování"
        Me.ButZaznamOckovani.UseVisualStyleBackColor = False
        Me.ButZaznamOckovani.Visible = False
        '
        'ButVypisOckovani
        '
        Me.ButVypisOckovani.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButVypisOckovani.BackColor = System.Drawing.Color.PaleGreen
        Me.ButVypisOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButVypisOckovani.Location = New System.Drawing.Point(413, 364)
        Me.ButVypisOckovani.Name = "ButVypisOckovani"
        Me.ButVypisOckovani.Size = New System.Drawing.Size(108, 25)
        Me.ButVypisOckovani.TabIndex = 21
        Me.ButVypisOckovani.Text = "&Výpis očkování"
        Me.ButVypisOckovani.UseVisualStyleBackColor = False
        Me.ButVypisOckovani.Visible = False
        '
        'ButZrusitOckovani
        '
        Me.ButZrusitOckovani.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButZrusitOckovani.BackColor = System.Drawing.Color.PaleGreen
        Me.ButZrusitOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButZrusitOckovani.Location = New System.Drawing.Point(299, 362)
        Me.ButZrusitOckovani.Name = "ButZrusitOckovani"
        Me.ButZrusitOckovani.Size = New System.Drawing.Size(108, 25)
        Me.ButZrusitOckovani.TabIndex = 22
        Me.ButZrusitOckovani.Text = "Z&rušit očkování"
        Me.ButZrusitOckovani.UseVisualStyleBackColor = False
        Me.ButZrusitOckovani.Visible = False
        '
        'FormIsinDgv
        '
        Me.AcceptButton = Me.ButCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(1050, 396)
        Me.Controls.Add(Me.ButZrusitOckovani)
        Me.Controls.Add(Me.ButVypisOckovani)
        Me.Controls.Add(Me.ButZaznamOckovani)
        Me.Controls.Add(Me.ButTisk)
        Me.Controls.Add(Me.LblCekej)
        Me.Controls.Add(Me.LblFilter)
        Me.Controls.Add(Me.Txt_Filter)
        Me.Controls.Add(Me.ButAktualizaceOckovani)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.Dgv)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormIsinDgv"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Dgv As DataGridView
    Friend WithEvents ButAktualizaceOckovani As Button
    Friend WithEvents ButCancel As Button
    Friend WithEvents Txt_Filter As TextBox
    Friend WithEvents LblFilter As Label
    Friend WithEvents LblCekej As Label
    Friend WithEvents ButTisk As Button
    Friend WithEvents ButZaznamOckovani As Button
    Friend WithEvents ButVypisOckovani As Button
    Friend WithEvents ButZrusitOckovani As Button
End Class
End Namespace
