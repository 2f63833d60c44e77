Namespace Isin.eOckovani
Partial Class FormIsinPrehledy
    Inherits System.Windows.Forms.Form

    'POZN.:  VYŽADOVÁNO DESIGNÉREM FORMULÁŘŮ.
    'Následující postup lze použít k modifikaci v Návrháři formulářů Windows.
    'Nepoužívejte k modifikaci editor zdrojového kódu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormIsinPrehledy))
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.FrmPrehledOckovanych = New System.Windows.Forms.GroupBox()
        Me.ButPrehledOckovanych = New System.Windows.Forms.Button()
        Me.DtpDatPrehOckDo = New System.Windows.Forms.DateTimePicker()
        Me.DtpDatPrehOckOd = New System.Windows.Forms.DateTimePicker()
        Me.LblPrehOckDo = New System.Windows.Forms.Label()
        Me.LblPrehOckOd = New System.Windows.Forms.Label()
        Me.FrmPrehledPlanovanychOckovani = New System.Windows.Forms.GroupBox()
        Me.ChkPlanOckBezDatumu = New System.Windows.Forms.CheckBox()
        Me.ChkPlanOckVyrazeni = New System.Windows.Forms.CheckBox()
        Me.ButPrehledPlanovanychOckovani = New System.Windows.Forms.Button()
        Me.DtpDatPlanOckDo = New System.Windows.Forms.DateTimePicker()
        Me.DtpDatPlanOckOd = New System.Windows.Forms.DateTimePicker()
        Me.LblPlanOckDo = New System.Windows.Forms.Label()
        Me.LblPlanOckOd = New System.Windows.Forms.Label()
        Me.FrmPrehledRezRegOck = New System.Windows.Forms.GroupBox()
        Me.ChkRezRegOckBezDatumu = New System.Windows.Forms.CheckBox()
        Me.Cmb_DleStavuOckovani = New System.Windows.Forms.ComboBox()
        Me.Txt_VynechPocZaz = New System.Windows.Forms.NumericUpDown()
        Me.Txt_MaxPocZaz = New System.Windows.Forms.NumericUpDown()
        Me.LblVynechPocZaz = New System.Windows.Forms.Label()
        Me.LblDleStavuOckovani = New System.Windows.Forms.Label()
        Me.LblMaxPocZaz = New System.Windows.Forms.Label()
        Me.ChkJeNaOckovacimSeznamu = New System.Windows.Forms.CheckBox()
        Me.ChkJeRezervovan = New System.Windows.Forms.CheckBox()
        Me.ChkJeRegistrovan = New System.Windows.Forms.CheckBox()
        Me.ButPrehledRezRegOck = New System.Windows.Forms.Button()
        Me.DtpDatNarDo = New System.Windows.Forms.DateTimePicker()
        Me.DtpDatNarOd = New System.Windows.Forms.DateTimePicker()
        Me.LblDatNarDo = New System.Windows.Forms.Label()
        Me.LblDatNarOd = New System.Windows.Forms.Label()
        Me.FrmPrehledCovidTestu = New System.Windows.Forms.GroupBox()
        Me.ButPrehledCovidTestu = New System.Windows.Forms.Button()
        Me.RadSeznamZadanek = New System.Windows.Forms.RadioButton()
        Me.RadSeznamLabVysledku = New System.Windows.Forms.RadioButton()
        Me.RadSeznamKaranten = New System.Windows.Forms.RadioButton()
        Me.RadSeznamIzolaci = New System.Windows.Forms.RadioButton()
        Me.FrmPrehledOckovanych.SuspendLayout()
        Me.FrmPrehledPlanovanychOckovani.SuspendLayout()
        Me.FrmPrehledRezRegOck.SuspendLayout()
        CType(Me.Txt_VynechPocZaz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_MaxPocZaz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPrehledCovidTestu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.BackColor = System.Drawing.Color.MistyRose
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButCancel.Location = New System.Drawing.Point(763, 457)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(80, 25)
        Me.ButCancel.TabIndex = 7
        Me.ButCancel.Text = "Z&pět"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'FrmPrehledOckovanych
        '
        Me.FrmPrehledOckovanych.Controls.Add(Me.ButPrehledOckovanych)
        Me.FrmPrehledOckovanych.Controls.Add(Me.DtpDatPrehOckDo)
        Me.FrmPrehledOckovanych.Controls.Add(Me.DtpDatPrehOckOd)
        Me.FrmPrehledOckovanych.Controls.Add(Me.LblPrehOckDo)
        Me.FrmPrehledOckovanych.Controls.Add(Me.LblPrehOckOd)
        Me.FrmPrehledOckovanych.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmPrehledOckovanych.ForeColor = System.Drawing.Color.Navy
        Me.FrmPrehledOckovanych.Location = New System.Drawing.Point(12, 11)
        Me.FrmPrehledOckovanych.Name = "FrmPrehledOckovanych"
        Me.FrmPrehledOckovanych.Size = New System.Drawing.Size(398, 97)
        Me.FrmPrehledOckovanych.TabIndex = 0
        Me.FrmPrehledOckovanych.TabStop = False
        Me.FrmPrehledOckovanych.Text = "Přehled provedených očkování"
        '
        'ButPrehledOckovanych
        '
        Me.ButPrehledOckovanych.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButPrehledOckovanych.BackColor = System.Drawing.Color.PaleGreen
        Me.ButPrehledOckovanych.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButPrehledOckovanych.Location = New System.Drawing.Point(278, 56)
        Me.ButPrehledOckovanych.Name = "ButPrehledOckovanych"
        Me.ButPrehledOckovanych.Size = New System.Drawing.Size(80, 25)
        Me.ButPrehledOckovanych.TabIndex = 2
        Me.ButPrehledOckovanych.Text = "Přehled"
        Me.ButPrehledOckovanych.UseVisualStyleBackColor = False
        '
        'DtpDatPrehOckDo
        '
        Me.DtpDatPrehOckDo.CustomFormat = "dd.MM.yyyy"
        Me.DtpDatPrehOckDo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DtpDatPrehOckDo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatPrehOckDo.Location = New System.Drawing.Point(104, 56)
        Me.DtpDatPrehOckDo.Name = "DtpDatPrehOckDo"
        Me.DtpDatPrehOckDo.Size = New System.Drawing.Size(108, 21)
        Me.DtpDatPrehOckDo.TabIndex = 1
        Me.DtpDatPrehOckDo.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'DtpDatPrehOckOd
        '
        Me.DtpDatPrehOckOd.CustomFormat = "dd.MM.yyyy"
        Me.DtpDatPrehOckOd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DtpDatPrehOckOd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatPrehOckOd.Location = New System.Drawing.Point(108, 32)
        Me.DtpDatPrehOckOd.Name = "DtpDatPrehOckOd"
        Me.DtpDatPrehOckOd.Size = New System.Drawing.Size(108, 21)
        Me.DtpDatPrehOckOd.TabIndex = 0
        Me.DtpDatPrehOckOd.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'LblPrehOckDo
        '
        Me.LblPrehOckDo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblPrehOckDo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPrehOckDo.Location = New System.Drawing.Point(27, 57)
        Me.LblPrehOckDo.Name = "LblPrehOckDo"
        Me.LblPrehOckDo.Size = New System.Drawing.Size(26, 15)
        Me.LblPrehOckDo.TabIndex = 4
        Me.LblPrehOckDo.Text = "do:"
        Me.LblPrehOckDo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPrehOckOd
        '
        Me.LblPrehOckOd.AutoSize = True
        Me.LblPrehOckOd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblPrehOckOd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPrehOckOd.Location = New System.Drawing.Point(22, 32)
        Me.LblPrehOckOd.Name = "LblPrehOckOd"
        Me.LblPrehOckOd.Size = New System.Drawing.Size(75, 15)
        Me.LblPrehOckOd.TabIndex = 3
        Me.LblPrehOckOd.Text = "očkovaní od:"
        Me.LblPrehOckOd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmPrehledPlanovanychOckovani
        '
        Me.FrmPrehledPlanovanychOckovani.Controls.Add(Me.ChkPlanOckBezDatumu)
        Me.FrmPrehledPlanovanychOckovani.Controls.Add(Me.ChkPlanOckVyrazeni)
        Me.FrmPrehledPlanovanychOckovani.Controls.Add(Me.ButPrehledPlanovanychOckovani)
        Me.FrmPrehledPlanovanychOckovani.Controls.Add(Me.DtpDatPlanOckDo)
        Me.FrmPrehledPlanovanychOckovani.Controls.Add(Me.DtpDatPlanOckOd)
        Me.FrmPrehledPlanovanychOckovani.Controls.Add(Me.LblPlanOckDo)
        Me.FrmPrehledPlanovanychOckovani.Controls.Add(Me.LblPlanOckOd)
        Me.FrmPrehledPlanovanychOckovani.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmPrehledPlanovanychOckovani.ForeColor = System.Drawing.Color.Navy
        Me.FrmPrehledPlanovanychOckovani.Location = New System.Drawing.Point(14, 119)
        Me.FrmPrehledPlanovanychOckovani.Name = "FrmPrehledPlanovanychOckovani"
        Me.FrmPrehledPlanovanychOckovani.Size = New System.Drawing.Size(396, 175)
        Me.FrmPrehledPlanovanychOckovani.TabIndex = 1
        Me.FrmPrehledPlanovanychOckovani.TabStop = False
        Me.FrmPrehledPlanovanychOckovani.Text = "Přehled plánovaných očkování"
        '
        'ChkPlanOckBezDatumu
        '
        Me.ChkPlanOckBezDatumu.AutoSize = True
        Me.ChkPlanOckBezDatumu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ChkPlanOckBezDatumu.Location = New System.Drawing.Point(14, 112)
        Me.ChkPlanOckBezDatumu.Name = "ChkPlanOckBezDatumu"
        Me.ChkPlanOckBezDatumu.Size = New System.Drawing.Size(323, 19)
        Me.ChkPlanOckBezDatumu.TabIndex = 3
        Me.ChkPlanOckBezDatumu.Text = "při vytváření přehledu nerespektovat datumy (dočasné)"
        Me.ChkPlanOckBezDatumu.UseVisualStyleBackColor = True
        '
        'ChkPlanOckVyrazeni
        '
        Me.ChkPlanOckVyrazeni.AutoSize = True
        Me.ChkPlanOckVyrazeni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ChkPlanOckVyrazeni.Location = New System.Drawing.Point(14, 83)
        Me.ChkPlanOckVyrazeni.Name = "ChkPlanOckVyrazeni"
        Me.ChkPlanOckVyrazeni.Size = New System.Drawing.Size(373, 19)
        Me.ChkPlanOckVyrazeni.TabIndex = 2
        Me.ChkPlanOckVyrazeni.Text = "do přehledu i pacienty, kteří byli z očkovacího seznamu odebráni"
        Me.ChkPlanOckVyrazeni.UseVisualStyleBackColor = True
        '
        'ButPrehledPlanovanychOckovani
        '
        Me.ButPrehledPlanovanychOckovani.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButPrehledPlanovanychOckovani.BackColor = System.Drawing.Color.PaleGreen
        Me.ButPrehledPlanovanychOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButPrehledPlanovanychOckovani.Location = New System.Drawing.Point(302, 140)
        Me.ButPrehledPlanovanychOckovani.Name = "ButPrehledPlanovanychOckovani"
        Me.ButPrehledPlanovanychOckovani.Size = New System.Drawing.Size(80, 25)
        Me.ButPrehledPlanovanychOckovani.TabIndex = 4
        Me.ButPrehledPlanovanychOckovani.Text = "Přehled"
        Me.ButPrehledPlanovanychOckovani.UseVisualStyleBackColor = False
        '
        'DtpDatPlanOckDo
        '
        Me.DtpDatPlanOckDo.CustomFormat = "dd.MM.yyyy"
        Me.DtpDatPlanOckDo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DtpDatPlanOckDo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatPlanOckDo.Location = New System.Drawing.Point(230, 52)
        Me.DtpDatPlanOckDo.Name = "DtpDatPlanOckDo"
        Me.DtpDatPlanOckDo.Size = New System.Drawing.Size(108, 21)
        Me.DtpDatPlanOckDo.TabIndex = 1
        Me.DtpDatPlanOckDo.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'DtpDatPlanOckOd
        '
        Me.DtpDatPlanOckOd.CustomFormat = "dd.MM.yyyy"
        Me.DtpDatPlanOckOd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DtpDatPlanOckOd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatPlanOckOd.Location = New System.Drawing.Point(230, 26)
        Me.DtpDatPlanOckOd.Name = "DtpDatPlanOckOd"
        Me.DtpDatPlanOckOd.Size = New System.Drawing.Size(108, 21)
        Me.DtpDatPlanOckOd.TabIndex = 0
        Me.DtpDatPlanOckOd.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'LblPlanOckDo
        '
        Me.LblPlanOckDo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblPlanOckDo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPlanOckDo.Location = New System.Drawing.Point(184, 52)
        Me.LblPlanOckDo.Name = "LblPlanOckDo"
        Me.LblPlanOckDo.Size = New System.Drawing.Size(26, 15)
        Me.LblPlanOckDo.TabIndex = 56
        Me.LblPlanOckDo.Text = "do:"
        Me.LblPlanOckDo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPlanOckOd
        '
        Me.LblPlanOckOd.AutoSize = True
        Me.LblPlanOckOd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblPlanOckOd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPlanOckOd.Location = New System.Drawing.Point(22, 32)
        Me.LblPlanOckOd.Name = "LblPlanOckOd"
        Me.LblPlanOckOd.Size = New System.Drawing.Size(187, 15)
        Me.LblPlanOckOd.TabIndex = 57
        Me.LblPlanOckOd.Text = "datum plánovaného očkování od:"
        Me.LblPlanOckOd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmPrehledRezRegOck
        '
        Me.FrmPrehledRezRegOck.Controls.Add(Me.ChkRezRegOckBezDatumu)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.Cmb_DleStavuOckovani)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.Txt_VynechPocZaz)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.Txt_MaxPocZaz)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.LblVynechPocZaz)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.LblDleStavuOckovani)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.LblMaxPocZaz)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.ChkJeNaOckovacimSeznamu)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.ChkJeRezervovan)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.ChkJeRegistrovan)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.ButPrehledRezRegOck)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.DtpDatNarDo)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.DtpDatNarOd)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.LblDatNarDo)
        Me.FrmPrehledRezRegOck.Controls.Add(Me.LblDatNarOd)
        Me.FrmPrehledRezRegOck.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmPrehledRezRegOck.ForeColor = System.Drawing.Color.Navy
        Me.FrmPrehledRezRegOck.Location = New System.Drawing.Point(444, 17)
        Me.FrmPrehledRezRegOck.Name = "FrmPrehledRezRegOck"
        Me.FrmPrehledRezRegOck.Size = New System.Drawing.Size(396, 371)
        Me.FrmPrehledRezRegOck.TabIndex = 2
        Me.FrmPrehledRezRegOck.TabStop = False
        Me.FrmPrehledRezRegOck.Text = "Přehled rezervací, registrací, očkování"
        '
        'ChkRezRegOckBezDatumu
        '
        Me.ChkRezRegOckBezDatumu.AutoSize = True
        Me.ChkRezRegOckBezDatumu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ChkRezRegOckBezDatumu.Location = New System.Drawing.Point(26, 276)
        Me.ChkRezRegOckBezDatumu.Name = "ChkRezRegOckBezDatumu"
        Me.ChkRezRegOckBezDatumu.Size = New System.Drawing.Size(323, 19)
        Me.ChkRezRegOckBezDatumu.TabIndex = 8
        Me.ChkRezRegOckBezDatumu.Text = "při vytváření přehledu nerespektovat datumy (dočasné)"
        Me.ChkRezRegOckBezDatumu.UseVisualStyleBackColor = True
        '
        'Cmb_DleStavuOckovani
        '
        Me.Cmb_DleStavuOckovani.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_DleStavuOckovani.DropDownWidth = 224
        Me.Cmb_DleStavuOckovani.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_DleStavuOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_DleStavuOckovani.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmb_DleStavuOckovani.IntegralHeight = False
        Me.Cmb_DleStavuOckovani.ItemHeight = 15
        Me.Cmb_DleStavuOckovani.Location = New System.Drawing.Point(198, 238)
        Me.Cmb_DleStavuOckovani.MaxDropDownItems = 15
        Me.Cmb_DleStavuOckovani.MaxLength = 64
        Me.Cmb_DleStavuOckovani.Name = "Cmb_DleStavuOckovani"
        Me.Cmb_DleStavuOckovani.Size = New System.Drawing.Size(116, 23)
        Me.Cmb_DleStavuOckovani.TabIndex = 7
        '
        'Txt_VynechPocZaz
        '
        Me.Txt_VynechPocZaz.Enabled = False
        Me.Txt_VynechPocZaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_VynechPocZaz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_VynechPocZaz.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Txt_VynechPocZaz.Location = New System.Drawing.Point(284, 112)
        Me.Txt_VynechPocZaz.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Txt_VynechPocZaz.Name = "Txt_VynechPocZaz"
        Me.Txt_VynechPocZaz.Size = New System.Drawing.Size(78, 21)
        Me.Txt_VynechPocZaz.TabIndex = 3
        Me.Txt_VynechPocZaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_MaxPocZaz
        '
        Me.Txt_MaxPocZaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_MaxPocZaz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_MaxPocZaz.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Txt_MaxPocZaz.Location = New System.Drawing.Point(282, 86)
        Me.Txt_MaxPocZaz.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Txt_MaxPocZaz.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Txt_MaxPocZaz.Name = "Txt_MaxPocZaz"
        Me.Txt_MaxPocZaz.Size = New System.Drawing.Size(78, 21)
        Me.Txt_MaxPocZaz.TabIndex = 2
        Me.Txt_MaxPocZaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_MaxPocZaz.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'LblVynechPocZaz
        '
        Me.LblVynechPocZaz.AutoSize = True
        Me.LblVynechPocZaz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblVynechPocZaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVynechPocZaz.Location = New System.Drawing.Point(20, 114)
        Me.LblVynechPocZaz.Name = "LblVynechPocZaz"
        Me.LblVynechPocZaz.Size = New System.Drawing.Size(257, 15)
        Me.LblVynechPocZaz.TabIndex = 61
        Me.LblVynechPocZaz.Text = "vynechat počet záznamů od začátku seznamu:"
        Me.LblVynechPocZaz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDleStavuOckovani
        '
        Me.LblDleStavuOckovani.AutoSize = True
        Me.LblDleStavuOckovani.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblDleStavuOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDleStavuOckovani.Location = New System.Drawing.Point(24, 244)
        Me.LblDleStavuOckovani.Name = "LblDleStavuOckovani"
        Me.LblDleStavuOckovani.Size = New System.Drawing.Size(110, 15)
        Me.LblDleStavuOckovani.TabIndex = 61
        Me.LblDleStavuOckovani.Text = "dle stavu očkování:"
        Me.LblDleStavuOckovani.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblMaxPocZaz
        '
        Me.LblMaxPocZaz.AutoSize = True
        Me.LblMaxPocZaz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblMaxPocZaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblMaxPocZaz.Location = New System.Drawing.Point(24, 92)
        Me.LblMaxPocZaz.Name = "LblMaxPocZaz"
        Me.LblMaxPocZaz.Size = New System.Drawing.Size(152, 15)
        Me.LblMaxPocZaz.TabIndex = 61
        Me.LblMaxPocZaz.Text = "maximální počet záznamů:"
        Me.LblMaxPocZaz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkJeNaOckovacimSeznamu
        '
        Me.ChkJeNaOckovacimSeznamu.AutoSize = True
        Me.ChkJeNaOckovacimSeznamu.Checked = True
        Me.ChkJeNaOckovacimSeznamu.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkJeNaOckovacimSeznamu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ChkJeNaOckovacimSeznamu.Location = New System.Drawing.Point(26, 210)
        Me.ChkJeNaOckovacimSeznamu.Name = "ChkJeNaOckovacimSeznamu"
        Me.ChkJeNaOckovacimSeznamu.Size = New System.Drawing.Size(175, 19)
        Me.ChkJeNaOckovacimSeznamu.TabIndex = 6
        Me.ChkJeNaOckovacimSeznamu.Text = "je na očkovacímu seznamu"
        Me.ChkJeNaOckovacimSeznamu.ThreeState = True
        Me.ChkJeNaOckovacimSeznamu.UseVisualStyleBackColor = True
        '
        'ChkJeRezervovan
        '
        Me.ChkJeRezervovan.AutoSize = True
        Me.ChkJeRezervovan.Checked = True
        Me.ChkJeRezervovan.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkJeRezervovan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ChkJeRezervovan.Location = New System.Drawing.Point(26, 182)
        Me.ChkJeRezervovan.Name = "ChkJeRezervovan"
        Me.ChkJeRezervovan.Size = New System.Drawing.Size(146, 19)
        Me.ChkJeRezervovan.TabIndex = 5
        Me.ChkJeRezervovan.Text = "má rezervaci očkování"
        Me.ChkJeRezervovan.ThreeState = True
        Me.ChkJeRezervovan.UseVisualStyleBackColor = True
        '
        'ChkJeRegistrovan
        '
        Me.ChkJeRegistrovan.AutoSize = True
        Me.ChkJeRegistrovan.Checked = True
        Me.ChkJeRegistrovan.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkJeRegistrovan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ChkJeRegistrovan.Location = New System.Drawing.Point(26, 152)
        Me.ChkJeRegistrovan.Name = "ChkJeRegistrovan"
        Me.ChkJeRegistrovan.Size = New System.Drawing.Size(140, 19)
        Me.ChkJeRegistrovan.TabIndex = 4
        Me.ChkJeRegistrovan.Text = "je v registru očkování"
        Me.ChkJeRegistrovan.ThreeState = True
        Me.ChkJeRegistrovan.UseVisualStyleBackColor = True
        '
        'ButPrehledRezRegOck
        '
        Me.ButPrehledRezRegOck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButPrehledRezRegOck.BackColor = System.Drawing.Color.PaleGreen
        Me.ButPrehledRezRegOck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButPrehledRezRegOck.Location = New System.Drawing.Point(302, 336)
        Me.ButPrehledRezRegOck.Name = "ButPrehledRezRegOck"
        Me.ButPrehledRezRegOck.Size = New System.Drawing.Size(80, 25)
        Me.ButPrehledRezRegOck.TabIndex = 9
        Me.ButPrehledRezRegOck.Text = "Přehled"
        Me.ButPrehledRezRegOck.UseVisualStyleBackColor = False
        '
        'DtpDatNarDo
        '
        Me.DtpDatNarDo.CustomFormat = "dd.MM.yyyy"
        Me.DtpDatNarDo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DtpDatNarDo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatNarDo.Location = New System.Drawing.Point(186, 52)
        Me.DtpDatNarDo.Name = "DtpDatNarDo"
        Me.DtpDatNarDo.Size = New System.Drawing.Size(108, 21)
        Me.DtpDatNarDo.TabIndex = 1
        Me.DtpDatNarDo.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'DtpDatNarOd
        '
        Me.DtpDatNarOd.CustomFormat = "dd.MM.yyyy"
        Me.DtpDatNarOd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DtpDatNarOd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatNarOd.Location = New System.Drawing.Point(186, 26)
        Me.DtpDatNarOd.Name = "DtpDatNarOd"
        Me.DtpDatNarOd.Size = New System.Drawing.Size(108, 21)
        Me.DtpDatNarOd.TabIndex = 0
        Me.DtpDatNarOd.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'LblDatNarDo
        '
        Me.LblDatNarDo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblDatNarDo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDatNarDo.Location = New System.Drawing.Point(110, 52)
        Me.LblDatNarDo.Name = "LblDatNarDo"
        Me.LblDatNarDo.Size = New System.Drawing.Size(26, 15)
        Me.LblDatNarDo.TabIndex = 56
        Me.LblDatNarDo.Text = "do:"
        Me.LblDatNarDo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblDatNarOd
        '
        Me.LblDatNarOd.AutoSize = True
        Me.LblDatNarOd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LblDatNarOd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDatNarOd.Location = New System.Drawing.Point(22, 32)
        Me.LblDatNarOd.Name = "LblDatNarOd"
        Me.LblDatNarOd.Size = New System.Drawing.Size(120, 15)
        Me.LblDatNarOd.TabIndex = 57
        Me.LblDatNarOd.Text = "pacienti narozeni od:"
        Me.LblDatNarOd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmPrehledCovidTestu
        '
        Me.FrmPrehledCovidTestu.Controls.Add(Me.RadSeznamIzolaci)
        Me.FrmPrehledCovidTestu.Controls.Add(Me.RadSeznamKaranten)
        Me.FrmPrehledCovidTestu.Controls.Add(Me.RadSeznamLabVysledku)
        Me.FrmPrehledCovidTestu.Controls.Add(Me.RadSeznamZadanek)
        Me.FrmPrehledCovidTestu.Controls.Add(Me.ButPrehledCovidTestu)
        Me.FrmPrehledCovidTestu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmPrehledCovidTestu.ForeColor = System.Drawing.Color.Navy
        Me.FrmPrehledCovidTestu.Location = New System.Drawing.Point(16, 305)
        Me.FrmPrehledCovidTestu.Name = "FrmPrehledCovidTestu"
        Me.FrmPrehledCovidTestu.Size = New System.Drawing.Size(394, 141)
        Me.FrmPrehledCovidTestu.TabIndex = 8
        Me.FrmPrehledCovidTestu.TabStop = False
        Me.FrmPrehledCovidTestu.Text = "Přehled COVID testů"
        '
        'ButPrehledCovidTestu
        '
        Me.ButPrehledCovidTestu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButPrehledCovidTestu.BackColor = System.Drawing.Color.PaleGreen
        Me.ButPrehledCovidTestu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButPrehledCovidTestu.Location = New System.Drawing.Point(300, 106)
        Me.ButPrehledCovidTestu.Name = "ButPrehledCovidTestu"
        Me.ButPrehledCovidTestu.Size = New System.Drawing.Size(80, 25)
        Me.ButPrehledCovidTestu.TabIndex = 4
        Me.ButPrehledCovidTestu.Text = "Přehled"
        Me.ButPrehledCovidTestu.UseVisualStyleBackColor = False
        '
        'RadSeznamZadanek
        '
        Me.RadSeznamZadanek.AutoSize = True
        Me.RadSeznamZadanek.Checked = True
        Me.RadSeznamZadanek.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadSeznamZadanek.Location = New System.Drawing.Point(24, 30)
        Me.RadSeznamZadanek.Name = "RadSeznamZadanek"
        Me.RadSeznamZadanek.Size = New System.Drawing.Size(118, 19)
        Me.RadSeznamZadanek.TabIndex = 5
        Me.RadSeznamZadanek.TabStop = True
        Me.RadSeznamZadanek.Text = "seznam žádanek"
        Me.RadSeznamZadanek.UseVisualStyleBackColor = True
        '
        'RadSeznamLabVysledku
        '
        Me.RadSeznamLabVysledku.AutoSize = True
        Me.RadSeznamLabVysledku.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadSeznamLabVysledku.Location = New System.Drawing.Point(22, 56)
        Me.RadSeznamLabVysledku.Name = "RadSeznamLabVysledku"
        Me.RadSeznamLabVysledku.Size = New System.Drawing.Size(194, 19)
        Me.RadSeznamLabVysledku.TabIndex = 6
        Me.RadSeznamLabVysledku.Text = "seznam laboratorních výsledků"
        Me.RadSeznamLabVysledku.UseVisualStyleBackColor = True
        '
        'RadSeznamKaranten
        '
        Me.RadSeznamKaranten.AutoSize = True
        Me.RadSeznamKaranten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadSeznamKaranten.Location = New System.Drawing.Point(20, 80)
        Me.RadSeznamKaranten.Name = "RadSeznamKaranten"
        Me.RadSeznamKaranten.Size = New System.Drawing.Size(181, 19)
        Me.RadSeznamKaranten.TabIndex = 6
        Me.RadSeznamKaranten.Text = "seznam nařízených karantén"
        Me.RadSeznamKaranten.UseVisualStyleBackColor = True
        '
        'RadSeznamIzolaci
        '
        Me.RadSeznamIzolaci.AutoSize = True
        Me.RadSeznamIzolaci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadSeznamIzolaci.Location = New System.Drawing.Point(22, 102)
        Me.RadSeznamIzolaci.Name = "RadSeznamIzolaci"
        Me.RadSeznamIzolaci.Size = New System.Drawing.Size(106, 19)
        Me.RadSeznamIzolaci.TabIndex = 6
        Me.RadSeznamIzolaci.Text = "seznam izolací"
        Me.RadSeznamIzolaci.UseVisualStyleBackColor = True
        '
        'FormIsinPrehledy
        '
        Me.AcceptButton = Me.ButCancel
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(861, 496)
        Me.Controls.Add(Me.FrmPrehledCovidTestu)
        Me.Controls.Add(Me.FrmPrehledRezRegOck)
        Me.Controls.Add(Me.FrmPrehledPlanovanychOckovani)
        Me.Controls.Add(Me.FrmPrehledOckovanych)
        Me.Controls.Add(Me.ButCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormIsinPrehledy"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FrmPrehledOckovanych.ResumeLayout(False)
        Me.FrmPrehledOckovanych.PerformLayout()
        Me.FrmPrehledPlanovanychOckovani.ResumeLayout(False)
        Me.FrmPrehledPlanovanychOckovani.PerformLayout()
        Me.FrmPrehledRezRegOck.ResumeLayout(False)
        Me.FrmPrehledRezRegOck.PerformLayout()
        CType(Me.Txt_VynechPocZaz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_MaxPocZaz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPrehledCovidTestu.ResumeLayout(False)
        Me.FrmPrehledCovidTestu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
