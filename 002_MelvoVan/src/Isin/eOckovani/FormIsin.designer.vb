Namespace Isin.eOckovani
Partial Class FormIsin
    Inherits System.Windows.Forms.Form

    'POZOR: následující procedura je vyžadována Návrhářem Windows Form
    'Může být modifikována pomocí Návrháře Windows Form.  
    'Neupravovat pomocí editoru kódu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormIsin))
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.ButLekoveZadanky = New System.Windows.Forms.Button()
        Me.ButRegistrace = New System.Windows.Forms.Button()
        Me.ButPrehledy = New System.Windows.Forms.Button()
        Me.ButOckovani = New System.Windows.Forms.Button()
        Me.ButZalozeniCizince = New System.Windows.Forms.Button()
        Me.ButVyhledaniPacienta = New System.Windows.Forms.Button()
        Me.ButUlozitKU = New System.Windows.Forms.Button()
        Me.FrmPrac = New System.Windows.Forms.GroupBox()
        Me.Txt_PEmail = New System.Windows.Forms.TextBox()
        Me.Txt_PTel = New System.Windows.Forms.TextBox()
        Me.Lbl_PEmail = New System.Windows.Forms.Label()
        Me.Lbl_PTel = New System.Windows.Forms.Label()
        Me.Txt_PRc = New System.Windows.Forms.TextBox()
        Me.Lbl_TitZ = New System.Windows.Forms.Label()
        Me.Lbl_TitP = New System.Windows.Forms.Label()
        Me.Txt_TitZ = New System.Windows.Forms.TextBox()
        Me.Txt_TitP = New System.Windows.Forms.TextBox()
        Me.Lbl_PRc = New System.Windows.Forms.Label()
        Me.Lbl_PPcz = New System.Windows.Forms.Label()
        Me.Txt_Pcz = New System.Windows.Forms.TextBox()
        Me.Lbl_PNazev = New System.Windows.Forms.Label()
        Me.Txt_PNazev = New System.Windows.Forms.TextBox()
        Me.Lbl_PIcp = New System.Windows.Forms.Label()
        Me.Lbl_PIco = New System.Windows.Forms.Label()
        Me.Txt_PIcp = New System.Windows.Forms.TextBox()
        Me.Txt_PIco = New System.Windows.Forms.TextBox()
        Me.Txt_Nrzp = New System.Windows.Forms.TextBox()
        Me.Lbl_PPri = New System.Windows.Forms.Label()
        Me.Txt_PPri = New System.Windows.Forms.TextBox()
        Me.Lbl_PJme = New System.Windows.Forms.Label()
        Me.Txt_PJme = New System.Windows.Forms.TextBox()
        Me.Lbl_Nrzp = New System.Windows.Forms.Label()
        Me.FrmPac = New System.Windows.Forms.GroupBox()
        Me.Cmb_Psc = New System.Windows.Forms.ComboBox()
        Me.Cmb_ZemObcan = New System.Windows.Forms.ComboBox()
        Me.Dtp_DatumNarozeni = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DatumNarozeni = New System.Windows.Forms.Label()
        Me.Chk_NotifikovatSms = New System.Windows.Forms.CheckBox()
        Me.Chk_NotifikovatEmail = New System.Windows.Forms.CheckBox()
        Me.Txt_TelP = New System.Windows.Forms.TextBox()
        Me.Txt_TelM = New System.Windows.Forms.TextBox()
        Me.Txt_Poj = New System.Windows.Forms.TextBox()
        Me.Txt_IdPacIsin = New System.Windows.Forms.TextBox()
        Me.Lbl_ZemObcan = New System.Windows.Forms.Label()
        Me.Lbl_Pozn = New System.Windows.Forms.Label()
        Me.Txt_Pozn = New System.Windows.Forms.TextBox()
        Me.Lbl_Email = New System.Windows.Forms.Label()
        Me.Txt_Email = New System.Windows.Forms.TextBox()
        Me.Lbl_TelP = New System.Windows.Forms.Label()
        Me.Lbl_TelM = New System.Windows.Forms.Label()
        Me.Lbl_Psc = New System.Windows.Forms.Label()
        Me.Lbl_Mis = New System.Windows.Forms.Label()
        Me.Txt_Mis = New System.Windows.Forms.TextBox()
        Me.Lbl_Poj = New System.Windows.Forms.Label()
        Me.Lbl_IdPacIsin = New System.Windows.Forms.Label()
        Me.Txt_Pri = New System.Windows.Forms.TextBox()
        Me.Txt_Jme = New System.Windows.Forms.TextBox()
        Me.Lbl_Pri = New System.Windows.Forms.Label()
        Me.Lbl_Jme = New System.Windows.Forms.Label()
        Me.Lbl_Rc = New System.Windows.Forms.Label()
        Me.Txt_Rc = New System.Windows.Forms.TextBox()
        Me.ButCancelMain = New System.Windows.Forms.Button()
        Me.PanelOcko = New System.Windows.Forms.Panel()
        Me.ButZrusitVakcinaci = New System.Windows.Forms.Button()
        Me.Lbl_Pacos = New System.Windows.Forms.Label()
        Me.ButCertifikat = New System.Windows.Forms.Button()
        Me.ButOpravitVakcinaci = New System.Windows.Forms.Button()
        Me.FrmDavky = New System.Windows.Forms.GroupBox()
        Me.Cmb_ZdrPoj = New System.Windows.Forms.ComboBox()
        Me.Lbl_ZdrPoj = New System.Windows.Forms.Label()
        Me.Cmb_JinaZeme = New System.Windows.Forms.ComboBox()
        Me.Chk_UznatJinouZemi = New System.Windows.Forms.CheckBox()
        Me.Chk_PolovicniDavka = New System.Windows.Forms.CheckBox()
        Me.Chk_BezObjednani = New System.Windows.Forms.CheckBox()
        Me.Txt_DavkaSubIco = New System.Windows.Forms.TextBox()
        Me.Txt_DavkaSubNaz = New System.Windows.Forms.TextBox()
        Me.Txt_DavkaSubJmePri = New System.Windows.Forms.TextBox()
        Me.Lbl_DavkaSubJmePri = New System.Windows.Forms.Label()
        Me.Lbl_DavkaSubNaz = New System.Windows.Forms.Label()
        Me.Lbl_DavkaSubIco = New System.Windows.Forms.Label()
        Me.Txt_DavkaPozn = New System.Windows.Forms.TextBox()
        Me.Txt_Sarze = New System.Windows.Forms.TextBox()
        Me.Dtp_DatumExpirace = New System.Windows.Forms.DateTimePicker()
        Me.Dtp_DatumVakcinace = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DatumExpirace = New System.Windows.Forms.Label()
        Me.Lbl_PocetDavek = New System.Windows.Forms.Label()
        Me.Lbl_DatumVakcinace = New System.Windows.Forms.Label()
        Me.Lbl_MistoAplikace = New System.Windows.Forms.Label()
        Me.Lbl_DavkaPozn = New System.Windows.Forms.Label()
        Me.Lbl_AplikacniCesta = New System.Windows.Forms.Label()
        Me.Lbl_CisloSarze = New System.Windows.Forms.Label()
        Me.Lbl_TypVykonu = New System.Windows.Forms.Label()
        Me.Lbl_OckovaciLatka = New System.Windows.Forms.Label()
        Me.Cmb_MistoAplikace = New System.Windows.Forms.ComboBox()
        Me.Lbl_IdDavky = New System.Windows.Forms.Label()
        Me.Cmb_AplikacniCesta = New System.Windows.Forms.ComboBox()
        Me.Cmb_TypVykonu = New System.Windows.Forms.ComboBox()
        Me.Cmb_OckovaciLatka = New System.Windows.Forms.ComboBox()
        Me.Cmb_IdDavky = New System.Windows.Forms.ComboBox()
        Me.ButOpravitDavku = New System.Windows.Forms.Button()
        Me.ButVytvoritNovouDavku = New System.Windows.Forms.Button()
        Me.ButUlozitNovouDavku = New System.Windows.Forms.Button()
        Me.ButUkoncitVakcinaci = New System.Windows.Forms.Button()
        Me.ButUlozitNovouVakcinaci = New System.Windows.Forms.Button()
        Me.ButVytvoritVakcinaci = New System.Windows.Forms.Button()
        Me.ButCancelOcko = New System.Windows.Forms.Button()
        Me.FrmVakcinace = New System.Windows.Forms.GroupBox()
        Me.Chk_UkazVsechnyVakciny = New System.Windows.Forms.CheckBox()
        Me.Txt_SubIco = New System.Windows.Forms.TextBox()
        Me.Txt_SubNaz = New System.Windows.Forms.TextBox()
        Me.Txt_SubJmePri = New System.Windows.Forms.TextBox()
        Me.Txt_IndikaceJina = New System.Windows.Forms.TextBox()
        Me.Cmb_Indikace6 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Indikace5 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Indikace4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Indikace3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Indikace2 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Indikace1 = New System.Windows.Forms.ComboBox()
        Me.Lbl_SubJmePri = New System.Windows.Forms.Label()
        Me.Lbl_SubNaz = New System.Windows.Forms.Label()
        Me.Lbl_SubIco = New System.Windows.Forms.Label()
        Me.Lbl_IndikaceJina = New System.Windows.Forms.Label()
        Me.Lbl_Ind6 = New System.Windows.Forms.Label()
        Me.Lbl_Ind5 = New System.Windows.Forms.Label()
        Me.Lbl_Ind4 = New System.Windows.Forms.Label()
        Me.Lbl_Ind3 = New System.Windows.Forms.Label()
        Me.Lbl_Ind2 = New System.Windows.Forms.Label()
        Me.Lbl_Ind1 = New System.Windows.Forms.Label()
        Me.Lbl_Indikace = New System.Windows.Forms.Label()
        Me.Lbl_TypOckovani = New System.Windows.Forms.Label()
        Me.Cmb_TypOckovani = New System.Windows.Forms.ComboBox()
        Me.Lbl_IdVakcinace = New System.Windows.Forms.Label()
        Me.Cmb_IdVakcinace = New System.Windows.Forms.ComboBox()
        Me.PanelMain.SuspendLayout()
        Me.FrmPrac.SuspendLayout()
        Me.FrmPac.SuspendLayout()
        Me.PanelOcko.SuspendLayout()
        Me.FrmDavky.SuspendLayout()
        Me.FrmVakcinace.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.ButLekoveZadanky)
        Me.PanelMain.Controls.Add(Me.ButRegistrace)
        Me.PanelMain.Controls.Add(Me.ButPrehledy)
        Me.PanelMain.Controls.Add(Me.ButOckovani)
        Me.PanelMain.Controls.Add(Me.ButZalozeniCizince)
        Me.PanelMain.Controls.Add(Me.ButVyhledaniPacienta)
        Me.PanelMain.Controls.Add(Me.ButUlozitKU)
        Me.PanelMain.Controls.Add(Me.FrmPrac)
        Me.PanelMain.Controls.Add(Me.FrmPac)
        Me.PanelMain.Controls.Add(Me.ButCancelMain)
        Me.PanelMain.Location = New System.Drawing.Point(8, 8)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(529, 565)
        Me.PanelMain.TabIndex = 0
        Me.PanelMain.Visible = False
        '
        'ButLekoveZadanky
        '
        Me.ButLekoveZadanky.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButLekoveZadanky.BackColor = System.Drawing.Color.PaleGreen
        Me.ButLekoveZadanky.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButLekoveZadanky.Location = New System.Drawing.Point(100, 532)
        Me.ButLekoveZadanky.Name = "ButLekoveZadanky"
        Me.ButLekoveZadanky.Size = New System.Drawing.Size(106, 25)
        Me.ButLekoveZadanky.TabIndex = 6
        Me.ButLekoveZadanky.Text = "Lékové žádanky"
        Me.ButLekoveZadanky.UseVisualStyleBackColor = False
        '
        'ButRegistrace
        '
        Me.ButRegistrace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButRegistrace.BackColor = System.Drawing.Color.PaleGreen
        Me.ButRegistrace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButRegistrace.Location = New System.Drawing.Point(236, 532)
        Me.ButRegistrace.Name = "ButRegistrace"
        Me.ButRegistrace.Size = New System.Drawing.Size(83, 25)
        Me.ButRegistrace.TabIndex = 7
        Me.ButRegistrace.Text = "&Registrace"
        Me.ButRegistrace.UseVisualStyleBackColor = False
        '
        'ButPrehledy
        '
        Me.ButPrehledy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButPrehledy.BackColor = System.Drawing.Color.PaleGreen
        Me.ButPrehledy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButPrehledy.Location = New System.Drawing.Point(21, 494)
        Me.ButPrehledy.Name = "ButPrehledy"
        Me.ButPrehledy.Size = New System.Drawing.Size(74, 25)
        Me.ButPrehledy.TabIndex = 2
        Me.ButPrehledy.Text = "Pře&hledy"
        Me.ButPrehledy.UseVisualStyleBackColor = False
        '
        'ButOckovani
        '
        Me.ButOckovani.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOckovani.BackColor = System.Drawing.Color.PaleGreen
        Me.ButOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButOckovani.Location = New System.Drawing.Point(334, 532)
        Me.ButOckovani.Name = "ButOckovani"
        Me.ButOckovani.Size = New System.Drawing.Size(80, 25)
        Me.ButOckovani.TabIndex = 8
        Me.ButOckovani.Text = "&Očkování"
        Me.ButOckovani.UseVisualStyleBackColor = False
        '
        'ButZalozeniCizince
        '
        Me.ButZalozeniCizince.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButZalozeniCizince.BackColor = System.Drawing.Color.PaleGreen
        Me.ButZalozeniCizince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButZalozeniCizince.Location = New System.Drawing.Point(105, 494)
        Me.ButZalozeniCizince.Name = "ButZalozeniCizince"
        Me.ButZalozeniCizince.Size = New System.Drawing.Size(106, 25)
        Me.ButZalozeniCizince.TabIndex = 3
        Me.ButZalozeniCizince.Text = "&Založení cizince"
        Me.ButZalozeniCizince.UseVisualStyleBackColor = False
        '
        'ButVyhledaniPacienta
        '
        Me.ButVyhledaniPacienta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButVyhledaniPacienta.BackColor = System.Drawing.Color.PaleGreen
        Me.ButVyhledaniPacienta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButVyhledaniPacienta.Location = New System.Drawing.Point(223, 494)
        Me.ButVyhledaniPacienta.Name = "ButVyhledaniPacienta"
        Me.ButVyhledaniPacienta.Size = New System.Drawing.Size(124, 25)
        Me.ButVyhledaniPacienta.TabIndex = 4
        Me.ButVyhledaniPacienta.Text = "&Vyhledání pacienta"
        Me.ButVyhledaniPacienta.UseVisualStyleBackColor = False
        '
        'ButUlozitKU
        '
        Me.ButUlozitKU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButUlozitKU.BackColor = System.Drawing.Color.PaleGreen
        Me.ButUlozitKU.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButUlozitKU.Location = New System.Drawing.Point(355, 494)
        Me.ButUlozitKU.Name = "ButUlozitKU"
        Me.ButUlozitKU.Size = New System.Drawing.Size(139, 25)
        Me.ButUlozitKU.TabIndex = 5
        Me.ButUlozitKU.Text = "&Uložit kontaktní údaje"
        Me.ButUlozitKU.UseVisualStyleBackColor = False
        '
        'FrmPrac
        '
        Me.FrmPrac.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrmPrac.Controls.Add(Me.Txt_PEmail)
        Me.FrmPrac.Controls.Add(Me.Txt_PTel)
        Me.FrmPrac.Controls.Add(Me.Lbl_PEmail)
        Me.FrmPrac.Controls.Add(Me.Lbl_PTel)
        Me.FrmPrac.Controls.Add(Me.Txt_PRc)
        Me.FrmPrac.Controls.Add(Me.Lbl_TitZ)
        Me.FrmPrac.Controls.Add(Me.Lbl_TitP)
        Me.FrmPrac.Controls.Add(Me.Txt_TitZ)
        Me.FrmPrac.Controls.Add(Me.Txt_TitP)
        Me.FrmPrac.Controls.Add(Me.Lbl_PRc)
        Me.FrmPrac.Controls.Add(Me.Lbl_PPcz)
        Me.FrmPrac.Controls.Add(Me.Txt_Pcz)
        Me.FrmPrac.Controls.Add(Me.Lbl_PNazev)
        Me.FrmPrac.Controls.Add(Me.Txt_PNazev)
        Me.FrmPrac.Controls.Add(Me.Lbl_PIcp)
        Me.FrmPrac.Controls.Add(Me.Lbl_PIco)
        Me.FrmPrac.Controls.Add(Me.Txt_PIcp)
        Me.FrmPrac.Controls.Add(Me.Txt_PIco)
        Me.FrmPrac.Controls.Add(Me.Txt_Nrzp)
        Me.FrmPrac.Controls.Add(Me.Lbl_PPri)
        Me.FrmPrac.Controls.Add(Me.Txt_PPri)
        Me.FrmPrac.Controls.Add(Me.Lbl_PJme)
        Me.FrmPrac.Controls.Add(Me.Txt_PJme)
        Me.FrmPrac.Controls.Add(Me.Lbl_Nrzp)
        Me.FrmPrac.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmPrac.ForeColor = System.Drawing.Color.Navy
        Me.FrmPrac.Location = New System.Drawing.Point(326, 4)
        Me.FrmPrac.Name = "FrmPrac"
        Me.FrmPrac.Size = New System.Drawing.Size(193, 412)
        Me.FrmPrac.TabIndex = 1
        Me.FrmPrac.TabStop = False
        Me.FrmPrac.Text = "Pracovník:"
        '
        'Txt_PEmail
        '
        Me.Txt_PEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_PEmail.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PEmail.Location = New System.Drawing.Point(102, 276)
        Me.Txt_PEmail.MaxLength = 128
        Me.Txt_PEmail.Name = "Txt_PEmail"
        Me.Txt_PEmail.Size = New System.Drawing.Size(78, 21)
        Me.Txt_PEmail.TabIndex = 11
        '
        'Txt_PTel
        '
        Me.Txt_PTel.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PTel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PTel.Location = New System.Drawing.Point(104, 250)
        Me.Txt_PTel.MaxLength = 128
        Me.Txt_PTel.Name = "Txt_PTel"
        Me.Txt_PTel.Size = New System.Drawing.Size(150, 21)
        Me.Txt_PTel.TabIndex = 10
        '
        'Lbl_PEmail
        '
        Me.Lbl_PEmail.AutoSize = True
        Me.Lbl_PEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PEmail.Location = New System.Drawing.Point(6, 276)
        Me.Lbl_PEmail.Name = "Lbl_PEmail"
        Me.Lbl_PEmail.Size = New System.Drawing.Size(42, 15)
        Me.Lbl_PEmail.TabIndex = 51
        Me.Lbl_PEmail.Text = "Email:"
        Me.Lbl_PEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PTel
        '
        Me.Lbl_PTel.AutoSize = True
        Me.Lbl_PTel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PTel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PTel.Location = New System.Drawing.Point(10, 250)
        Me.Lbl_PTel.Name = "Lbl_PTel"
        Me.Lbl_PTel.Size = New System.Drawing.Size(50, 15)
        Me.Lbl_PTel.TabIndex = 50
        Me.Lbl_PTel.Text = "Telefon:"
        Me.Lbl_PTel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_PRc
        '
        Me.Txt_PRc.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PRc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PRc.Location = New System.Drawing.Point(108, 72)
        Me.Txt_PRc.MaxLength = 11
        Me.Txt_PRc.Name = "Txt_PRc"
        Me.Txt_PRc.Size = New System.Drawing.Size(92, 21)
        Me.Txt_PRc.TabIndex = 2
        '
        'Lbl_TitZ
        '
        Me.Lbl_TitZ.AutoSize = True
        Me.Lbl_TitZ.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_TitZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_TitZ.Location = New System.Drawing.Point(10, 162)
        Me.Lbl_TitZ.Name = "Lbl_TitZ"
        Me.Lbl_TitZ.Size = New System.Drawing.Size(48, 15)
        Me.Lbl_TitZ.TabIndex = 49
        Me.Lbl_TitZ.Text = "Titul za:"
        Me.Lbl_TitZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TitP
        '
        Me.Lbl_TitP.AutoSize = True
        Me.Lbl_TitP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_TitP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_TitP.Location = New System.Drawing.Point(10, 143)
        Me.Lbl_TitP.Name = "Lbl_TitP"
        Me.Lbl_TitP.Size = New System.Drawing.Size(61, 15)
        Me.Lbl_TitP.TabIndex = 49
        Me.Lbl_TitP.Text = "Titul před:"
        Me.Lbl_TitP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TitZ
        '
        Me.Txt_TitZ.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_TitZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_TitZ.Location = New System.Drawing.Point(107, 161)
        Me.Txt_TitZ.MaxLength = 35
        Me.Txt_TitZ.Name = "Txt_TitZ"
        Me.Txt_TitZ.Size = New System.Drawing.Size(100, 21)
        Me.Txt_TitZ.TabIndex = 6
        '
        'Txt_TitP
        '
        Me.Txt_TitP.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_TitP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_TitP.Location = New System.Drawing.Point(107, 139)
        Me.Txt_TitP.MaxLength = 35
        Me.Txt_TitP.Name = "Txt_TitP"
        Me.Txt_TitP.Size = New System.Drawing.Size(100, 21)
        Me.Txt_TitP.TabIndex = 5
        '
        'Lbl_PRc
        '
        Me.Lbl_PRc.AutoSize = True
        Me.Lbl_PRc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PRc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PRc.Location = New System.Drawing.Point(12, 76)
        Me.Lbl_PRc.Name = "Lbl_PRc"
        Me.Lbl_PRc.Size = New System.Drawing.Size(76, 15)
        Me.Lbl_PRc.TabIndex = 46
        Me.Lbl_PRc.Text = "Rodné číslo:"
        Me.Lbl_PRc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PPcz
        '
        Me.Lbl_PPcz.AutoSize = True
        Me.Lbl_PPcz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PPcz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PPcz.Location = New System.Drawing.Point(10, 46)
        Me.Lbl_PPcz.Name = "Lbl_PPcz"
        Me.Lbl_PPcz.Size = New System.Drawing.Size(34, 15)
        Me.Lbl_PPcz.TabIndex = 46
        Me.Lbl_PPcz.Text = "PČZ:"
        Me.Lbl_PPcz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Pcz
        '
        Me.Txt_Pcz.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Pcz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Pcz.Location = New System.Drawing.Point(110, 44)
        Me.Txt_Pcz.MaxLength = 3
        Me.Txt_Pcz.Name = "Txt_Pcz"
        Me.Txt_Pcz.Size = New System.Drawing.Size(42, 21)
        Me.Txt_Pcz.TabIndex = 1
        '
        'Lbl_PNazev
        '
        Me.Lbl_PNazev.AutoSize = True
        Me.Lbl_PNazev.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PNazev.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PNazev.Location = New System.Drawing.Point(12, 226)
        Me.Lbl_PNazev.Name = "Lbl_PNazev"
        Me.Lbl_PNazev.Size = New System.Drawing.Size(87, 15)
        Me.Lbl_PNazev.TabIndex = 44
        Me.Lbl_PNazev.Text = "Název zařízení:"
        Me.Lbl_PNazev.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_PNazev
        '
        Me.Txt_PNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_PNazev.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PNazev.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PNazev.Location = New System.Drawing.Point(107, 224)
        Me.Txt_PNazev.MaxLength = 128
        Me.Txt_PNazev.Name = "Txt_PNazev"
        Me.Txt_PNazev.Size = New System.Drawing.Size(78, 21)
        Me.Txt_PNazev.TabIndex = 9
        '
        'Lbl_PIcp
        '
        Me.Lbl_PIcp.AutoSize = True
        Me.Lbl_PIcp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PIcp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PIcp.Location = New System.Drawing.Point(17, 204)
        Me.Lbl_PIcp.Name = "Lbl_PIcp"
        Me.Lbl_PIcp.Size = New System.Drawing.Size(30, 15)
        Me.Lbl_PIcp.TabIndex = 42
        Me.Lbl_PIcp.Text = "IČP:"
        Me.Lbl_PIcp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PIco
        '
        Me.Lbl_PIco.AutoSize = True
        Me.Lbl_PIco.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PIco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PIco.Location = New System.Drawing.Point(14, 185)
        Me.Lbl_PIco.Name = "Lbl_PIco"
        Me.Lbl_PIco.Size = New System.Drawing.Size(31, 15)
        Me.Lbl_PIco.TabIndex = 41
        Me.Lbl_PIco.Text = "IČO:"
        Me.Lbl_PIco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_PIcp
        '
        Me.Txt_PIcp.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PIcp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PIcp.Location = New System.Drawing.Point(107, 204)
        Me.Txt_PIcp.MaxLength = 8
        Me.Txt_PIcp.Name = "Txt_PIcp"
        Me.Txt_PIcp.Size = New System.Drawing.Size(71, 21)
        Me.Txt_PIcp.TabIndex = 8
        '
        'Txt_PIco
        '
        Me.Txt_PIco.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PIco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PIco.Location = New System.Drawing.Point(107, 184)
        Me.Txt_PIco.MaxLength = 8
        Me.Txt_PIco.Name = "Txt_PIco"
        Me.Txt_PIco.Size = New System.Drawing.Size(71, 21)
        Me.Txt_PIco.TabIndex = 7
        '
        'Txt_Nrzp
        '
        Me.Txt_Nrzp.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Nrzp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Nrzp.Location = New System.Drawing.Point(107, 20)
        Me.Txt_Nrzp.MaxLength = 9
        Me.Txt_Nrzp.Name = "Txt_Nrzp"
        Me.Txt_Nrzp.Size = New System.Drawing.Size(77, 21)
        Me.Txt_Nrzp.TabIndex = 0
        '
        'Lbl_PPri
        '
        Me.Lbl_PPri.AutoSize = True
        Me.Lbl_PPri.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PPri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PPri.Location = New System.Drawing.Point(10, 121)
        Me.Lbl_PPri.Name = "Lbl_PPri"
        Me.Lbl_PPri.Size = New System.Drawing.Size(56, 15)
        Me.Lbl_PPri.TabIndex = 28
        Me.Lbl_PPri.Text = "Příjmení:"
        Me.Lbl_PPri.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_PPri
        '
        Me.Txt_PPri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_PPri.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PPri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PPri.Location = New System.Drawing.Point(107, 117)
        Me.Txt_PPri.MaxLength = 50
        Me.Txt_PPri.Name = "Txt_PPri"
        Me.Txt_PPri.Size = New System.Drawing.Size(78, 21)
        Me.Txt_PPri.TabIndex = 4
        '
        'Lbl_PJme
        '
        Me.Lbl_PJme.AutoSize = True
        Me.Lbl_PJme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PJme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PJme.Location = New System.Drawing.Point(10, 101)
        Me.Lbl_PJme.Name = "Lbl_PJme"
        Me.Lbl_PJme.Size = New System.Drawing.Size(48, 15)
        Me.Lbl_PJme.TabIndex = 26
        Me.Lbl_PJme.Text = "Jméno:"
        Me.Lbl_PJme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_PJme
        '
        Me.Txt_PJme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_PJme.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_PJme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_PJme.Location = New System.Drawing.Point(107, 97)
        Me.Txt_PJme.MaxLength = 50
        Me.Txt_PJme.Name = "Txt_PJme"
        Me.Txt_PJme.Size = New System.Drawing.Size(78, 21)
        Me.Txt_PJme.TabIndex = 3
        '
        'Lbl_Nrzp
        '
        Me.Lbl_Nrzp.AutoSize = True
        Me.Lbl_Nrzp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Nrzp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Nrzp.Location = New System.Drawing.Point(10, 24)
        Me.Lbl_Nrzp.Name = "Lbl_Nrzp"
        Me.Lbl_Nrzp.Size = New System.Drawing.Size(83, 15)
        Me.Lbl_Nrzp.TabIndex = 20
        Me.Lbl_Nrzp.Text = "Číslo v NRZP:"
        Me.Lbl_Nrzp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmPac
        '
        Me.FrmPac.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrmPac.Controls.Add(Me.Cmb_Psc)
        Me.FrmPac.Controls.Add(Me.Cmb_ZemObcan)
        Me.FrmPac.Controls.Add(Me.Dtp_DatumNarozeni)
        Me.FrmPac.Controls.Add(Me.Lbl_DatumNarozeni)
        Me.FrmPac.Controls.Add(Me.Chk_NotifikovatSms)
        Me.FrmPac.Controls.Add(Me.Chk_NotifikovatEmail)
        Me.FrmPac.Controls.Add(Me.Txt_TelP)
        Me.FrmPac.Controls.Add(Me.Txt_TelM)
        Me.FrmPac.Controls.Add(Me.Txt_Poj)
        Me.FrmPac.Controls.Add(Me.Txt_IdPacIsin)
        Me.FrmPac.Controls.Add(Me.Lbl_ZemObcan)
        Me.FrmPac.Controls.Add(Me.Lbl_Pozn)
        Me.FrmPac.Controls.Add(Me.Txt_Pozn)
        Me.FrmPac.Controls.Add(Me.Lbl_Email)
        Me.FrmPac.Controls.Add(Me.Txt_Email)
        Me.FrmPac.Controls.Add(Me.Lbl_TelP)
        Me.FrmPac.Controls.Add(Me.Lbl_TelM)
        Me.FrmPac.Controls.Add(Me.Lbl_Psc)
        Me.FrmPac.Controls.Add(Me.Lbl_Mis)
        Me.FrmPac.Controls.Add(Me.Txt_Mis)
        Me.FrmPac.Controls.Add(Me.Lbl_Poj)
        Me.FrmPac.Controls.Add(Me.Lbl_IdPacIsin)
        Me.FrmPac.Controls.Add(Me.Txt_Pri)
        Me.FrmPac.Controls.Add(Me.Txt_Jme)
        Me.FrmPac.Controls.Add(Me.Lbl_Pri)
        Me.FrmPac.Controls.Add(Me.Lbl_Jme)
        Me.FrmPac.Controls.Add(Me.Lbl_Rc)
        Me.FrmPac.Controls.Add(Me.Txt_Rc)
        Me.FrmPac.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmPac.ForeColor = System.Drawing.Color.Navy
        Me.FrmPac.Location = New System.Drawing.Point(18, 16)
        Me.FrmPac.Name = "FrmPac"
        Me.FrmPac.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrmPac.Size = New System.Drawing.Size(281, 412)
        Me.FrmPac.TabIndex = 0
        Me.FrmPac.TabStop = False
        Me.FrmPac.Text = "Detail a kontaktní údaje pacienta:"
        '
        'Cmb_Psc
        '
        Me.Cmb_Psc.DropDownWidth = 224
        Me.Cmb_Psc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_Psc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_Psc.FormattingEnabled = True
        Me.Cmb_Psc.IntegralHeight = False
        Me.Cmb_Psc.ItemHeight = 15
        Me.Cmb_Psc.Location = New System.Drawing.Point(108, 168)
        Me.Cmb_Psc.MaxDropDownItems = 15
        Me.Cmb_Psc.MaxLength = 5
        Me.Cmb_Psc.Name = "Cmb_Psc"
        Me.Cmb_Psc.Size = New System.Drawing.Size(76, 23)
        Me.Cmb_Psc.TabIndex = 7
        '
        'Cmb_ZemObcan
        '
        Me.Cmb_ZemObcan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_ZemObcan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ZemObcan.DropDownWidth = 224
        Me.Cmb_ZemObcan.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_ZemObcan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_ZemObcan.FormattingEnabled = True
        Me.Cmb_ZemObcan.IntegralHeight = False
        Me.Cmb_ZemObcan.ItemHeight = 15
        Me.Cmb_ZemObcan.Location = New System.Drawing.Point(112, 280)
        Me.Cmb_ZemObcan.MaxDropDownItems = 15
        Me.Cmb_ZemObcan.Name = "Cmb_ZemObcan"
        Me.Cmb_ZemObcan.Size = New System.Drawing.Size(155, 23)
        Me.Cmb_ZemObcan.TabIndex = 12
        '
        'Dtp_DatumNarozeni
        '
        Me.Dtp_DatumNarozeni.CustomFormat = "dd.MM.yyyy"
        Me.Dtp_DatumNarozeni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dtp_DatumNarozeni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp_DatumNarozeni.Location = New System.Drawing.Point(108, 64)
        Me.Dtp_DatumNarozeni.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Dtp_DatumNarozeni.Name = "Dtp_DatumNarozeni"
        Me.Dtp_DatumNarozeni.Size = New System.Drawing.Size(108, 21)
        Me.Dtp_DatumNarozeni.TabIndex = 2
        Me.Dtp_DatumNarozeni.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'Lbl_DatumNarozeni
        '
        Me.Lbl_DatumNarozeni.AutoSize = True
        Me.Lbl_DatumNarozeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_DatumNarozeni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_DatumNarozeni.Location = New System.Drawing.Point(6, 68)
        Me.Lbl_DatumNarozeni.Name = "Lbl_DatumNarozeni"
        Me.Lbl_DatumNarozeni.Size = New System.Drawing.Size(97, 15)
        Me.Lbl_DatumNarozeni.TabIndex = 57
        Me.Lbl_DatumNarozeni.Text = "Datum narození:"
        Me.Lbl_DatumNarozeni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chk_NotifikovatSms
        '
        Me.Chk_NotifikovatSms.AutoSize = True
        Me.Chk_NotifikovatSms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_NotifikovatSms.Location = New System.Drawing.Point(16, 334)
        Me.Chk_NotifikovatSms.Name = "Chk_NotifikovatSms"
        Me.Chk_NotifikovatSms.Size = New System.Drawing.Size(168, 19)
        Me.Chk_NotifikovatSms.TabIndex = 14
        Me.Chk_NotifikovatSms.Text = "povolit notifikaci přes sms"
        Me.Chk_NotifikovatSms.UseVisualStyleBackColor = True
        '
        'Chk_NotifikovatEmail
        '
        Me.Chk_NotifikovatEmail.AutoSize = True
        Me.Chk_NotifikovatEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_NotifikovatEmail.Location = New System.Drawing.Point(16, 310)
        Me.Chk_NotifikovatEmail.Name = "Chk_NotifikovatEmail"
        Me.Chk_NotifikovatEmail.Size = New System.Drawing.Size(168, 19)
        Me.Chk_NotifikovatEmail.TabIndex = 13
        Me.Chk_NotifikovatEmail.Text = "povolit notifikaci e-mailem"
        Me.Chk_NotifikovatEmail.UseVisualStyleBackColor = True
        '
        'Txt_TelP
        '
        Me.Txt_TelP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_TelP.Location = New System.Drawing.Point(107, 206)
        Me.Txt_TelP.MaxLength = 50
        Me.Txt_TelP.Name = "Txt_TelP"
        Me.Txt_TelP.Size = New System.Drawing.Size(162, 21)
        Me.Txt_TelP.TabIndex = 9
        '
        'Txt_TelM
        '
        Me.Txt_TelM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_TelM.Location = New System.Drawing.Point(108, 186)
        Me.Txt_TelM.MaxLength = 50
        Me.Txt_TelM.Name = "Txt_TelM"
        Me.Txt_TelM.Size = New System.Drawing.Size(162, 21)
        Me.Txt_TelM.TabIndex = 8
        '
        'Txt_Poj
        '
        Me.Txt_Poj.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Poj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Poj.Location = New System.Drawing.Point(107, 126)
        Me.Txt_Poj.MaxLength = 3
        Me.Txt_Poj.Name = "Txt_Poj"
        Me.Txt_Poj.Size = New System.Drawing.Size(37, 21)
        Me.Txt_Poj.TabIndex = 5
        '
        'Txt_IdPacIsin
        '
        Me.Txt_IdPacIsin.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_IdPacIsin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_IdPacIsin.Location = New System.Drawing.Point(125, 20)
        Me.Txt_IdPacIsin.MaxLength = 10
        Me.Txt_IdPacIsin.Name = "Txt_IdPacIsin"
        Me.Txt_IdPacIsin.ReadOnly = True
        Me.Txt_IdPacIsin.Size = New System.Drawing.Size(90, 21)
        Me.Txt_IdPacIsin.TabIndex = 0
        '
        'Lbl_ZemObcan
        '
        Me.Lbl_ZemObcan.AutoSize = True
        Me.Lbl_ZemObcan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_ZemObcan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_ZemObcan.Location = New System.Drawing.Point(15, 281)
        Me.Lbl_ZemObcan.Name = "Lbl_ZemObcan"
        Me.Lbl_ZemObcan.Size = New System.Drawing.Size(64, 15)
        Me.Lbl_ZemObcan.TabIndex = 36
        Me.Lbl_ZemObcan.Text = "Občanství:"
        Me.Lbl_ZemObcan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Pozn
        '
        Me.Lbl_Pozn.AutoSize = True
        Me.Lbl_Pozn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Pozn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Pozn.Location = New System.Drawing.Point(10, 254)
        Me.Lbl_Pozn.Name = "Lbl_Pozn"
        Me.Lbl_Pozn.Size = New System.Drawing.Size(68, 15)
        Me.Lbl_Pozn.TabIndex = 36
        Me.Lbl_Pozn.Text = "Poznámka:"
        Me.Lbl_Pozn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Pozn
        '
        Me.Txt_Pozn.AcceptsReturn = True
        Me.Txt_Pozn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Pozn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Pozn.Location = New System.Drawing.Point(108, 254)
        Me.Txt_Pozn.Name = "Txt_Pozn"
        Me.Txt_Pozn.Size = New System.Drawing.Size(166, 21)
        Me.Txt_Pozn.TabIndex = 11
        '
        'Lbl_Email
        '
        Me.Lbl_Email.AutoSize = True
        Me.Lbl_Email.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Email.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Email.Location = New System.Drawing.Point(12, 230)
        Me.Lbl_Email.Name = "Lbl_Email"
        Me.Lbl_Email.Size = New System.Drawing.Size(95, 15)
        Me.Lbl_Email.TabIndex = 34
        Me.Lbl_Email.Text = "Kontaktní email:"
        Me.Lbl_Email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Email
        '
        Me.Txt_Email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Email.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Email.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Email.Location = New System.Drawing.Point(107, 226)
        Me.Txt_Email.MaxLength = 50
        Me.Txt_Email.Name = "Txt_Email"
        Me.Txt_Email.Size = New System.Drawing.Size(166, 21)
        Me.Txt_Email.TabIndex = 10
        '
        'Lbl_TelP
        '
        Me.Lbl_TelP.AutoSize = True
        Me.Lbl_TelP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_TelP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_TelP.Location = New System.Drawing.Point(16, 208)
        Me.Lbl_TelP.Name = "Lbl_TelP"
        Me.Lbl_TelP.Size = New System.Drawing.Size(97, 15)
        Me.Lbl_TelP.TabIndex = 32
        Me.Lbl_TelP.Text = "Kontaktní pevná:"
        Me.Lbl_TelP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TelM
        '
        Me.Lbl_TelM.AutoSize = True
        Me.Lbl_TelM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_TelM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_TelM.Location = New System.Drawing.Point(18, 188)
        Me.Lbl_TelM.Name = "Lbl_TelM"
        Me.Lbl_TelM.Size = New System.Drawing.Size(95, 15)
        Me.Lbl_TelM.TabIndex = 29
        Me.Lbl_TelM.Text = "Kontaktní mobil:"
        Me.Lbl_TelM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Psc
        '
        Me.Lbl_Psc.AutoSize = True
        Me.Lbl_Psc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Psc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Psc.Location = New System.Drawing.Point(16, 166)
        Me.Lbl_Psc.Name = "Lbl_Psc"
        Me.Lbl_Psc.Size = New System.Drawing.Size(35, 15)
        Me.Lbl_Psc.TabIndex = 27
        Me.Lbl_Psc.Text = "PSČ:"
        Me.Lbl_Psc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Mis
        '
        Me.Lbl_Mis.AutoSize = True
        Me.Lbl_Mis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Mis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Mis.Location = New System.Drawing.Point(14, 148)
        Me.Lbl_Mis.Name = "Lbl_Mis"
        Me.Lbl_Mis.Size = New System.Drawing.Size(53, 15)
        Me.Lbl_Mis.TabIndex = 25
        Me.Lbl_Mis.Text = "Bydliště:"
        Me.Lbl_Mis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Mis
        '
        Me.Txt_Mis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Mis.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Mis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Mis.Location = New System.Drawing.Point(107, 146)
        Me.Txt_Mis.MaxLength = 50
        Me.Txt_Mis.Name = "Txt_Mis"
        Me.Txt_Mis.Size = New System.Drawing.Size(166, 21)
        Me.Txt_Mis.TabIndex = 6
        '
        'Lbl_Poj
        '
        Me.Lbl_Poj.AutoSize = True
        Me.Lbl_Poj.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Poj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Poj.Location = New System.Drawing.Point(10, 128)
        Me.Lbl_Poj.Name = "Lbl_Poj"
        Me.Lbl_Poj.Size = New System.Drawing.Size(69, 15)
        Me.Lbl_Poj.TabIndex = 22
        Me.Lbl_Poj.Text = "Pojišťovna:"
        Me.Lbl_Poj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_IdPacIsin
        '
        Me.Lbl_IdPacIsin.AutoSize = True
        Me.Lbl_IdPacIsin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_IdPacIsin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_IdPacIsin.Location = New System.Drawing.Point(15, 24)
        Me.Lbl_IdPacIsin.Name = "Lbl_IdPacIsin"
        Me.Lbl_IdPacIsin.Size = New System.Drawing.Size(106, 15)
        Me.Lbl_IdPacIsin.TabIndex = 18
        Me.Lbl_IdPacIsin.Text = "ID pacienta v ISIN:"
        Me.Lbl_IdPacIsin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Pri
        '
        Me.Txt_Pri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Pri.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Pri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Pri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Pri.ForeColor = System.Drawing.Color.Blue
        Me.Txt_Pri.Location = New System.Drawing.Point(107, 106)
        Me.Txt_Pri.MaxLength = 50
        Me.Txt_Pri.Name = "Txt_Pri"
        Me.Txt_Pri.Size = New System.Drawing.Size(166, 21)
        Me.Txt_Pri.TabIndex = 4
        '
        'Txt_Jme
        '
        Me.Txt_Jme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Jme.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Jme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Jme.ForeColor = System.Drawing.Color.Blue
        Me.Txt_Jme.Location = New System.Drawing.Point(107, 86)
        Me.Txt_Jme.MaxLength = 50
        Me.Txt_Jme.Name = "Txt_Jme"
        Me.Txt_Jme.Size = New System.Drawing.Size(166, 21)
        Me.Txt_Jme.TabIndex = 3
        '
        'Lbl_Pri
        '
        Me.Lbl_Pri.AutoSize = True
        Me.Lbl_Pri.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Pri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Pri.Location = New System.Drawing.Point(10, 110)
        Me.Lbl_Pri.Name = "Lbl_Pri"
        Me.Lbl_Pri.Size = New System.Drawing.Size(56, 15)
        Me.Lbl_Pri.TabIndex = 15
        Me.Lbl_Pri.Text = "Příjmení:"
        Me.Lbl_Pri.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Jme
        '
        Me.Lbl_Jme.AutoSize = True
        Me.Lbl_Jme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Jme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Jme.Location = New System.Drawing.Point(10, 90)
        Me.Lbl_Jme.Name = "Lbl_Jme"
        Me.Lbl_Jme.Size = New System.Drawing.Size(48, 15)
        Me.Lbl_Jme.TabIndex = 14
        Me.Lbl_Jme.Text = "Jméno:"
        Me.Lbl_Jme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Rc
        '
        Me.Lbl_Rc.AutoSize = True
        Me.Lbl_Rc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Rc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Rc.Location = New System.Drawing.Point(10, 44)
        Me.Lbl_Rc.Name = "Lbl_Rc"
        Me.Lbl_Rc.Size = New System.Drawing.Size(99, 15)
        Me.Lbl_Rc.TabIndex = 13
        Me.Lbl_Rc.Text = "Číslo pojištěnce:"
        Me.Lbl_Rc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Rc
        '
        Me.Txt_Rc.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Rc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Rc.Location = New System.Drawing.Point(107, 40)
        Me.Txt_Rc.MaxLength = 11
        Me.Txt_Rc.Name = "Txt_Rc"
        Me.Txt_Rc.Size = New System.Drawing.Size(90, 21)
        Me.Txt_Rc.TabIndex = 1
        '
        'ButCancelMain
        '
        Me.ButCancelMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancelMain.BackColor = System.Drawing.Color.MistyRose
        Me.ButCancelMain.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancelMain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButCancelMain.Location = New System.Drawing.Point(432, 532)
        Me.ButCancelMain.Name = "ButCancelMain"
        Me.ButCancelMain.Size = New System.Drawing.Size(80, 25)
        Me.ButCancelMain.TabIndex = 9
        Me.ButCancelMain.Text = "Z&pět"
        Me.ButCancelMain.UseVisualStyleBackColor = False
        '
        'PanelOcko
        '
        Me.PanelOcko.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelOcko.Controls.Add(Me.ButZrusitVakcinaci)
        Me.PanelOcko.Controls.Add(Me.Lbl_Pacos)
        Me.PanelOcko.Controls.Add(Me.ButCertifikat)
        Me.PanelOcko.Controls.Add(Me.ButOpravitVakcinaci)
        Me.PanelOcko.Controls.Add(Me.FrmDavky)
        Me.PanelOcko.Controls.Add(Me.ButOpravitDavku)
        Me.PanelOcko.Controls.Add(Me.ButVytvoritNovouDavku)
        Me.PanelOcko.Controls.Add(Me.ButUlozitNovouDavku)
        Me.PanelOcko.Controls.Add(Me.ButUkoncitVakcinaci)
        Me.PanelOcko.Controls.Add(Me.ButUlozitNovouVakcinaci)
        Me.PanelOcko.Controls.Add(Me.ButVytvoritVakcinaci)
        Me.PanelOcko.Controls.Add(Me.ButCancelOcko)
        Me.PanelOcko.Controls.Add(Me.FrmVakcinace)
        Me.PanelOcko.Location = New System.Drawing.Point(574, 8)
        Me.PanelOcko.Name = "PanelOcko"
        Me.PanelOcko.Size = New System.Drawing.Size(775, 564)
        Me.PanelOcko.TabIndex = 1
        Me.PanelOcko.Visible = False
        '
        'ButZrusitVakcinaci
        '
        Me.ButZrusitVakcinaci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButZrusitVakcinaci.BackColor = System.Drawing.Color.PaleGreen
        Me.ButZrusitVakcinaci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButZrusitVakcinaci.Location = New System.Drawing.Point(26, 498)
        Me.ButZrusitVakcinaci.Name = "ButZrusitVakcinaci"
        Me.ButZrusitVakcinaci.Size = New System.Drawing.Size(116, 25)
        Me.ButZrusitVakcinaci.TabIndex = 2
        Me.ButZrusitVakcinaci.Text = "Zrušit vakcinaci"
        Me.ButZrusitVakcinaci.UseVisualStyleBackColor = False
        Me.ButZrusitVakcinaci.Visible = False
        '
        'Lbl_Pacos
        '
        Me.Lbl_Pacos.AutoSize = True
        Me.Lbl_Pacos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Pacos.ForeColor = System.Drawing.Color.Blue
        Me.Lbl_Pacos.Location = New System.Drawing.Point(14, 368)
        Me.Lbl_Pacos.Name = "Lbl_Pacos"
        Me.Lbl_Pacos.Size = New System.Drawing.Size(45, 16)
        Me.Lbl_Pacos.TabIndex = 31
        Me.Lbl_Pacos.Text = "Pacoš"
        '
        'ButCertifikat
        '
        Me.ButCertifikat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCertifikat.BackColor = System.Drawing.Color.PaleGreen
        Me.ButCertifikat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCertifikat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButCertifikat.Location = New System.Drawing.Point(22, 522)
        Me.ButCertifikat.Name = "ButCertifikat"
        Me.ButCertifikat.Size = New System.Drawing.Size(128, 25)
        Me.ButCertifikat.TabIndex = 4
        Me.ButCertifikat.Text = "Vakcinační certifikát"
        Me.ButCertifikat.UseVisualStyleBackColor = False
        Me.ButCertifikat.Visible = False
        '
        'ButOpravitVakcinaci
        '
        Me.ButOpravitVakcinaci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOpravitVakcinaci.BackColor = System.Drawing.Color.PaleGreen
        Me.ButOpravitVakcinaci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButOpravitVakcinaci.Location = New System.Drawing.Point(342, 494)
        Me.ButOpravitVakcinaci.Name = "ButOpravitVakcinaci"
        Me.ButOpravitVakcinaci.Size = New System.Drawing.Size(118, 25)
        Me.ButOpravitVakcinaci.TabIndex = 5
        Me.ButOpravitVakcinaci.Text = "Opravit vakcinaci"
        Me.ButOpravitVakcinaci.UseVisualStyleBackColor = False
        Me.ButOpravitVakcinaci.Visible = False
        '
        'FrmDavky
        '
        Me.FrmDavky.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrmDavky.Controls.Add(Me.Cmb_ZdrPoj)
        Me.FrmDavky.Controls.Add(Me.Lbl_ZdrPoj)
        Me.FrmDavky.Controls.Add(Me.Cmb_JinaZeme)
        Me.FrmDavky.Controls.Add(Me.Chk_UznatJinouZemi)
        Me.FrmDavky.Controls.Add(Me.Chk_PolovicniDavka)
        Me.FrmDavky.Controls.Add(Me.Chk_BezObjednani)
        Me.FrmDavky.Controls.Add(Me.Txt_DavkaSubIco)
        Me.FrmDavky.Controls.Add(Me.Txt_DavkaSubNaz)
        Me.FrmDavky.Controls.Add(Me.Txt_DavkaSubJmePri)
        Me.FrmDavky.Controls.Add(Me.Lbl_DavkaSubJmePri)
        Me.FrmDavky.Controls.Add(Me.Lbl_DavkaSubNaz)
        Me.FrmDavky.Controls.Add(Me.Lbl_DavkaSubIco)
        Me.FrmDavky.Controls.Add(Me.Txt_DavkaPozn)
        Me.FrmDavky.Controls.Add(Me.Txt_Sarze)
        Me.FrmDavky.Controls.Add(Me.Dtp_DatumExpirace)
        Me.FrmDavky.Controls.Add(Me.Dtp_DatumVakcinace)
        Me.FrmDavky.Controls.Add(Me.Lbl_DatumExpirace)
        Me.FrmDavky.Controls.Add(Me.Lbl_PocetDavek)
        Me.FrmDavky.Controls.Add(Me.Lbl_DatumVakcinace)
        Me.FrmDavky.Controls.Add(Me.Lbl_MistoAplikace)
        Me.FrmDavky.Controls.Add(Me.Lbl_DavkaPozn)
        Me.FrmDavky.Controls.Add(Me.Lbl_AplikacniCesta)
        Me.FrmDavky.Controls.Add(Me.Lbl_CisloSarze)
        Me.FrmDavky.Controls.Add(Me.Lbl_TypVykonu)
        Me.FrmDavky.Controls.Add(Me.Lbl_OckovaciLatka)
        Me.FrmDavky.Controls.Add(Me.Cmb_MistoAplikace)
        Me.FrmDavky.Controls.Add(Me.Lbl_IdDavky)
        Me.FrmDavky.Controls.Add(Me.Cmb_AplikacniCesta)
        Me.FrmDavky.Controls.Add(Me.Cmb_TypVykonu)
        Me.FrmDavky.Controls.Add(Me.Cmb_OckovaciLatka)
        Me.FrmDavky.Controls.Add(Me.Cmb_IdDavky)
        Me.FrmDavky.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmDavky.ForeColor = System.Drawing.Color.Navy
        Me.FrmDavky.Location = New System.Drawing.Point(426, 10)
        Me.FrmDavky.Name = "FrmDavky"
        Me.FrmDavky.Size = New System.Drawing.Size(343, 475)
        Me.FrmDavky.TabIndex = 1
        Me.FrmDavky.TabStop = False
        Me.FrmDavky.Text = "Dávky:"
        '
        'Cmb_ZdrPoj
        '
        Me.Cmb_ZdrPoj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_ZdrPoj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ZdrPoj.DropDownWidth = 224
        Me.Cmb_ZdrPoj.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_ZdrPoj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_ZdrPoj.FormattingEnabled = True
        Me.Cmb_ZdrPoj.IntegralHeight = False
        Me.Cmb_ZdrPoj.ItemHeight = 15
        Me.Cmb_ZdrPoj.Location = New System.Drawing.Point(132, 280)
        Me.Cmb_ZdrPoj.MaxDropDownItems = 15
        Me.Cmb_ZdrPoj.MaxLength = 64
        Me.Cmb_ZdrPoj.Name = "Cmb_ZdrPoj"
        Me.Cmb_ZdrPoj.Size = New System.Drawing.Size(156, 23)
        Me.Cmb_ZdrPoj.TabIndex = 10
        '
        'Lbl_ZdrPoj
        '
        Me.Lbl_ZdrPoj.AutoSize = True
        Me.Lbl_ZdrPoj.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_ZdrPoj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_ZdrPoj.Location = New System.Drawing.Point(27, 284)
        Me.Lbl_ZdrPoj.Name = "Lbl_ZdrPoj"
        Me.Lbl_ZdrPoj.Size = New System.Drawing.Size(91, 15)
        Me.Lbl_ZdrPoj.TabIndex = 64
        Me.Lbl_ZdrPoj.Text = "Zdr. pojišťovna:"
        Me.Lbl_ZdrPoj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_JinaZeme
        '
        Me.Cmb_JinaZeme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_JinaZeme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_JinaZeme.DropDownWidth = 224
        Me.Cmb_JinaZeme.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_JinaZeme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_JinaZeme.FormattingEnabled = True
        Me.Cmb_JinaZeme.IntegralHeight = False
        Me.Cmb_JinaZeme.ItemHeight = 15
        Me.Cmb_JinaZeme.Location = New System.Drawing.Point(142, 240)
        Me.Cmb_JinaZeme.MaxDropDownItems = 15
        Me.Cmb_JinaZeme.MaxLength = 64
        Me.Cmb_JinaZeme.Name = "Cmb_JinaZeme"
        Me.Cmb_JinaZeme.Size = New System.Drawing.Size(156, 23)
        Me.Cmb_JinaZeme.TabIndex = 9
        '
        'Chk_UznatJinouZemi
        '
        Me.Chk_UznatJinouZemi.AutoSize = True
        Me.Chk_UznatJinouZemi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_UznatJinouZemi.Location = New System.Drawing.Point(20, 242)
        Me.Chk_UznatJinouZemi.Name = "Chk_UznatJinouZemi"
        Me.Chk_UznatJinouZemi.Size = New System.Drawing.Size(114, 19)
        Me.Chk_UznatJinouZemi.TabIndex = 8
        Me.Chk_UznatJinouZemi.Text = "uznat jinou zemi"
        Me.Chk_UznatJinouZemi.UseVisualStyleBackColor = True
        '
        'Chk_PolovicniDavka
        '
        Me.Chk_PolovicniDavka.AutoSize = True
        Me.Chk_PolovicniDavka.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_PolovicniDavka.Location = New System.Drawing.Point(110, 318)
        Me.Chk_PolovicniDavka.Name = "Chk_PolovicniDavka"
        Me.Chk_PolovicniDavka.Size = New System.Drawing.Size(109, 19)
        Me.Chk_PolovicniDavka.TabIndex = 11
        Me.Chk_PolovicniDavka.Text = "poloviční dávka"
        Me.Chk_PolovicniDavka.UseVisualStyleBackColor = True
        '
        'Chk_BezObjednani
        '
        Me.Chk_BezObjednani.AutoSize = True
        Me.Chk_BezObjednani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_BezObjednani.Location = New System.Drawing.Point(230, 314)
        Me.Chk_BezObjednani.Name = "Chk_BezObjednani"
        Me.Chk_BezObjednani.Size = New System.Drawing.Size(103, 19)
        Me.Chk_BezObjednani.TabIndex = 12
        Me.Chk_BezObjednani.Text = "bez objednání"
        Me.Chk_BezObjednani.UseVisualStyleBackColor = True
        '
        'Txt_DavkaSubIco
        '
        Me.Txt_DavkaSubIco.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_DavkaSubIco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_DavkaSubIco.Location = New System.Drawing.Point(128, 374)
        Me.Txt_DavkaSubIco.MaxLength = 8
        Me.Txt_DavkaSubIco.Name = "Txt_DavkaSubIco"
        Me.Txt_DavkaSubIco.ReadOnly = True
        Me.Txt_DavkaSubIco.Size = New System.Drawing.Size(100, 21)
        Me.Txt_DavkaSubIco.TabIndex = 14
        '
        'Txt_DavkaSubNaz
        '
        Me.Txt_DavkaSubNaz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DavkaSubNaz.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_DavkaSubNaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_DavkaSubNaz.Location = New System.Drawing.Point(128, 399)
        Me.Txt_DavkaSubNaz.MaxLength = 255
        Me.Txt_DavkaSubNaz.Name = "Txt_DavkaSubNaz"
        Me.Txt_DavkaSubNaz.ReadOnly = True
        Me.Txt_DavkaSubNaz.Size = New System.Drawing.Size(137, 21)
        Me.Txt_DavkaSubNaz.TabIndex = 15
        '
        'Txt_DavkaSubJmePri
        '
        Me.Txt_DavkaSubJmePri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DavkaSubJmePri.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_DavkaSubJmePri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_DavkaSubJmePri.Location = New System.Drawing.Point(128, 424)
        Me.Txt_DavkaSubJmePri.MaxLength = 255
        Me.Txt_DavkaSubJmePri.Name = "Txt_DavkaSubJmePri"
        Me.Txt_DavkaSubJmePri.ReadOnly = True
        Me.Txt_DavkaSubJmePri.Size = New System.Drawing.Size(137, 21)
        Me.Txt_DavkaSubJmePri.TabIndex = 16
        '
        'Lbl_DavkaSubJmePri
        '
        Me.Lbl_DavkaSubJmePri.AutoSize = True
        Me.Lbl_DavkaSubJmePri.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_DavkaSubJmePri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_DavkaSubJmePri.Location = New System.Drawing.Point(25, 429)
        Me.Lbl_DavkaSubJmePri.Name = "Lbl_DavkaSubJmePri"
        Me.Lbl_DavkaSubJmePri.Size = New System.Drawing.Size(63, 15)
        Me.Lbl_DavkaSubJmePri.TabIndex = 58
        Me.Lbl_DavkaSubJmePri.Text = "Pracovník:"
        Me.Lbl_DavkaSubJmePri.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DavkaSubNaz
        '
        Me.Lbl_DavkaSubNaz.AutoSize = True
        Me.Lbl_DavkaSubNaz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_DavkaSubNaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_DavkaSubNaz.Location = New System.Drawing.Point(27, 403)
        Me.Lbl_DavkaSubNaz.Name = "Lbl_DavkaSubNaz"
        Me.Lbl_DavkaSubNaz.Size = New System.Drawing.Size(69, 15)
        Me.Lbl_DavkaSubNaz.TabIndex = 59
        Me.Lbl_DavkaSubNaz.Text = "Název PZS:"
        Me.Lbl_DavkaSubNaz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DavkaSubIco
        '
        Me.Lbl_DavkaSubIco.AutoSize = True
        Me.Lbl_DavkaSubIco.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_DavkaSubIco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_DavkaSubIco.Location = New System.Drawing.Point(25, 377)
        Me.Lbl_DavkaSubIco.Name = "Lbl_DavkaSubIco"
        Me.Lbl_DavkaSubIco.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_DavkaSubIco.TabIndex = 60
        Me.Lbl_DavkaSubIco.Text = "IČO PZS:"
        Me.Lbl_DavkaSubIco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DavkaPozn
        '
        Me.Txt_DavkaPozn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DavkaPozn.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_DavkaPozn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_DavkaPozn.Location = New System.Drawing.Point(124, 348)
        Me.Txt_DavkaPozn.MaxLength = 255
        Me.Txt_DavkaPozn.Name = "Txt_DavkaPozn"
        Me.Txt_DavkaPozn.Size = New System.Drawing.Size(149, 21)
        Me.Txt_DavkaPozn.TabIndex = 13
        '
        'Txt_Sarze
        '
        Me.Txt_Sarze.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Sarze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_Sarze.Location = New System.Drawing.Point(126, 132)
        Me.Txt_Sarze.MaxLength = 64
        Me.Txt_Sarze.Name = "Txt_Sarze"
        Me.Txt_Sarze.Size = New System.Drawing.Size(172, 21)
        Me.Txt_Sarze.TabIndex = 4
        '
        'Dtp_DatumExpirace
        '
        Me.Dtp_DatumExpirace.CustomFormat = "dd.MM.yyyy"
        Me.Dtp_DatumExpirace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dtp_DatumExpirace.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp_DatumExpirace.Location = New System.Drawing.Point(124, 211)
        Me.Dtp_DatumExpirace.Name = "Dtp_DatumExpirace"
        Me.Dtp_DatumExpirace.Size = New System.Drawing.Size(108, 21)
        Me.Dtp_DatumExpirace.TabIndex = 7
        Me.Dtp_DatumExpirace.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'Dtp_DatumVakcinace
        '
        Me.Dtp_DatumVakcinace.CustomFormat = "dd.MM.yyyy"
        Me.Dtp_DatumVakcinace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dtp_DatumVakcinace.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp_DatumVakcinace.Location = New System.Drawing.Point(128, 80)
        Me.Dtp_DatumVakcinace.Name = "Dtp_DatumVakcinace"
        Me.Dtp_DatumVakcinace.Size = New System.Drawing.Size(108, 21)
        Me.Dtp_DatumVakcinace.TabIndex = 2
        Me.Dtp_DatumVakcinace.Value = New Date(2021, 2, 10, 13, 42, 23, 0)
        '
        'Lbl_DatumExpirace
        '
        Me.Lbl_DatumExpirace.AutoSize = True
        Me.Lbl_DatumExpirace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_DatumExpirace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_DatumExpirace.Location = New System.Drawing.Point(12, 211)
        Me.Lbl_DatumExpirace.Name = "Lbl_DatumExpirace"
        Me.Lbl_DatumExpirace.Size = New System.Drawing.Size(96, 15)
        Me.Lbl_DatumExpirace.TabIndex = 46
        Me.Lbl_DatumExpirace.Text = "Datum expirace:"
        Me.Lbl_DatumExpirace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PocetDavek
        '
        Me.Lbl_PocetDavek.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PocetDavek.AutoSize = True
        Me.Lbl_PocetDavek.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_PocetDavek.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_PocetDavek.Location = New System.Drawing.Point(223, 30)
        Me.Lbl_PocetDavek.Name = "Lbl_PocetDavek"
        Me.Lbl_PocetDavek.Size = New System.Drawing.Size(72, 15)
        Me.Lbl_PocetDavek.TabIndex = 46
        Me.Lbl_PocetDavek.Text = "počet dávek"
        Me.Lbl_PocetDavek.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DatumVakcinace
        '
        Me.Lbl_DatumVakcinace.AutoSize = True
        Me.Lbl_DatumVakcinace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_DatumVakcinace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_DatumVakcinace.Location = New System.Drawing.Point(16, 81)
        Me.Lbl_DatumVakcinace.Name = "Lbl_DatumVakcinace"
        Me.Lbl_DatumVakcinace.Size = New System.Drawing.Size(104, 15)
        Me.Lbl_DatumVakcinace.TabIndex = 46
        Me.Lbl_DatumVakcinace.Text = "Datum vakcinace:"
        Me.Lbl_DatumVakcinace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_MistoAplikace
        '
        Me.Lbl_MistoAplikace.AutoSize = True
        Me.Lbl_MistoAplikace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_MistoAplikace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_MistoAplikace.Location = New System.Drawing.Point(18, 185)
        Me.Lbl_MistoAplikace.Name = "Lbl_MistoAplikace"
        Me.Lbl_MistoAplikace.Size = New System.Drawing.Size(88, 15)
        Me.Lbl_MistoAplikace.TabIndex = 46
        Me.Lbl_MistoAplikace.Text = "Místo aplikace:"
        Me.Lbl_MistoAplikace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DavkaPozn
        '
        Me.Lbl_DavkaPozn.AutoSize = True
        Me.Lbl_DavkaPozn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_DavkaPozn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_DavkaPozn.Location = New System.Drawing.Point(18, 349)
        Me.Lbl_DavkaPozn.Name = "Lbl_DavkaPozn"
        Me.Lbl_DavkaPozn.Size = New System.Drawing.Size(68, 15)
        Me.Lbl_DavkaPozn.TabIndex = 46
        Me.Lbl_DavkaPozn.Text = "Poznámka:"
        Me.Lbl_DavkaPozn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_AplikacniCesta
        '
        Me.Lbl_AplikacniCesta.AutoSize = True
        Me.Lbl_AplikacniCesta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_AplikacniCesta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_AplikacniCesta.Location = New System.Drawing.Point(20, 159)
        Me.Lbl_AplikacniCesta.Name = "Lbl_AplikacniCesta"
        Me.Lbl_AplikacniCesta.Size = New System.Drawing.Size(92, 15)
        Me.Lbl_AplikacniCesta.TabIndex = 46
        Me.Lbl_AplikacniCesta.Text = "Aplikační cesta:"
        Me.Lbl_AplikacniCesta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_CisloSarze
        '
        Me.Lbl_CisloSarze.AutoSize = True
        Me.Lbl_CisloSarze.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_CisloSarze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_CisloSarze.Location = New System.Drawing.Point(20, 133)
        Me.Lbl_CisloSarze.Name = "Lbl_CisloSarze"
        Me.Lbl_CisloSarze.Size = New System.Drawing.Size(72, 15)
        Me.Lbl_CisloSarze.TabIndex = 46
        Me.Lbl_CisloSarze.Text = "Číslo šarže:"
        Me.Lbl_CisloSarze.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TypVykonu
        '
        Me.Lbl_TypVykonu.AutoSize = True
        Me.Lbl_TypVykonu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_TypVykonu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_TypVykonu.Location = New System.Drawing.Point(16, 107)
        Me.Lbl_TypVykonu.Name = "Lbl_TypVykonu"
        Me.Lbl_TypVykonu.Size = New System.Drawing.Size(68, 15)
        Me.Lbl_TypVykonu.TabIndex = 46
        Me.Lbl_TypVykonu.Text = "Typ výkonu:"
        Me.Lbl_TypVykonu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_OckovaciLatka
        '
        Me.Lbl_OckovaciLatka.AutoSize = True
        Me.Lbl_OckovaciLatka.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_OckovaciLatka.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_OckovaciLatka.Location = New System.Drawing.Point(13, 55)
        Me.Lbl_OckovaciLatka.Name = "Lbl_OckovaciLatka"
        Me.Lbl_OckovaciLatka.Size = New System.Drawing.Size(88, 15)
        Me.Lbl_OckovaciLatka.TabIndex = 46
        Me.Lbl_OckovaciLatka.Text = "Očkovací látka:"
        Me.Lbl_OckovaciLatka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_MistoAplikace
        '
        Me.Cmb_MistoAplikace.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_MistoAplikace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_MistoAplikace.DropDownWidth = 224
        Me.Cmb_MistoAplikace.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_MistoAplikace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_MistoAplikace.FormattingEnabled = True
        Me.Cmb_MistoAplikace.IntegralHeight = False
        Me.Cmb_MistoAplikace.ItemHeight = 15
        Me.Cmb_MistoAplikace.Location = New System.Drawing.Point(126, 184)
        Me.Cmb_MistoAplikace.MaxDropDownItems = 15
        Me.Cmb_MistoAplikace.MaxLength = 64
        Me.Cmb_MistoAplikace.Name = "Cmb_MistoAplikace"
        Me.Cmb_MistoAplikace.Size = New System.Drawing.Size(75, 23)
        Me.Cmb_MistoAplikace.TabIndex = 6
        '
        'Lbl_IdDavky
        '
        Me.Lbl_IdDavky.AutoSize = True
        Me.Lbl_IdDavky.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_IdDavky.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_IdDavky.Location = New System.Drawing.Point(15, 29)
        Me.Lbl_IdDavky.Name = "Lbl_IdDavky"
        Me.Lbl_IdDavky.Size = New System.Drawing.Size(55, 15)
        Me.Lbl_IdDavky.TabIndex = 46
        Me.Lbl_IdDavky.Text = "ID dávky:"
        Me.Lbl_IdDavky.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_AplikacniCesta
        '
        Me.Cmb_AplikacniCesta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_AplikacniCesta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_AplikacniCesta.DropDownWidth = 224
        Me.Cmb_AplikacniCesta.Enabled = False
        Me.Cmb_AplikacniCesta.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_AplikacniCesta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_AplikacniCesta.FormattingEnabled = True
        Me.Cmb_AplikacniCesta.IntegralHeight = False
        Me.Cmb_AplikacniCesta.ItemHeight = 15
        Me.Cmb_AplikacniCesta.Location = New System.Drawing.Point(126, 157)
        Me.Cmb_AplikacniCesta.MaxDropDownItems = 15
        Me.Cmb_AplikacniCesta.MaxLength = 64
        Me.Cmb_AplikacniCesta.Name = "Cmb_AplikacniCesta"
        Me.Cmb_AplikacniCesta.Size = New System.Drawing.Size(75, 23)
        Me.Cmb_AplikacniCesta.TabIndex = 5
        '
        'Cmb_TypVykonu
        '
        Me.Cmb_TypVykonu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_TypVykonu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TypVykonu.DropDownWidth = 224
        Me.Cmb_TypVykonu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_TypVykonu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_TypVykonu.FormattingEnabled = True
        Me.Cmb_TypVykonu.IntegralHeight = False
        Me.Cmb_TypVykonu.ItemHeight = 15
        Me.Cmb_TypVykonu.Location = New System.Drawing.Point(128, 105)
        Me.Cmb_TypVykonu.MaxDropDownItems = 15
        Me.Cmb_TypVykonu.MaxLength = 64
        Me.Cmb_TypVykonu.Name = "Cmb_TypVykonu"
        Me.Cmb_TypVykonu.Size = New System.Drawing.Size(75, 23)
        Me.Cmb_TypVykonu.TabIndex = 3
        '
        'Cmb_OckovaciLatka
        '
        Me.Cmb_OckovaciLatka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_OckovaciLatka.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_OckovaciLatka.DropDownWidth = 224
        Me.Cmb_OckovaciLatka.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_OckovaciLatka.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_OckovaciLatka.FormattingEnabled = True
        Me.Cmb_OckovaciLatka.IntegralHeight = False
        Me.Cmb_OckovaciLatka.ItemHeight = 15
        Me.Cmb_OckovaciLatka.Location = New System.Drawing.Point(128, 53)
        Me.Cmb_OckovaciLatka.MaxDropDownItems = 15
        Me.Cmb_OckovaciLatka.MaxLength = 64
        Me.Cmb_OckovaciLatka.Name = "Cmb_OckovaciLatka"
        Me.Cmb_OckovaciLatka.Size = New System.Drawing.Size(75, 23)
        Me.Cmb_OckovaciLatka.TabIndex = 1
        '
        'Cmb_IdDavky
        '
        Me.Cmb_IdDavky.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_IdDavky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IdDavky.DropDownWidth = 224
        Me.Cmb_IdDavky.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_IdDavky.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_IdDavky.ForeColor = System.Drawing.Color.Blue
        Me.Cmb_IdDavky.FormattingEnabled = True
        Me.Cmb_IdDavky.IntegralHeight = False
        Me.Cmb_IdDavky.ItemHeight = 15
        Me.Cmb_IdDavky.Location = New System.Drawing.Point(128, 26)
        Me.Cmb_IdDavky.MaxDropDownItems = 15
        Me.Cmb_IdDavky.MaxLength = 64
        Me.Cmb_IdDavky.Name = "Cmb_IdDavky"
        Me.Cmb_IdDavky.Size = New System.Drawing.Size(75, 23)
        Me.Cmb_IdDavky.TabIndex = 0
        '
        'ButOpravitDavku
        '
        Me.ButOpravitDavku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOpravitDavku.BackColor = System.Drawing.Color.PaleGreen
        Me.ButOpravitDavku.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButOpravitDavku.Location = New System.Drawing.Point(240, 532)
        Me.ButOpravitDavku.Name = "ButOpravitDavku"
        Me.ButOpravitDavku.Size = New System.Drawing.Size(102, 25)
        Me.ButOpravitDavku.TabIndex = 8
        Me.ButOpravitDavku.Text = "Opravit dávku"
        Me.ButOpravitDavku.UseVisualStyleBackColor = False
        Me.ButOpravitDavku.Visible = False
        '
        'ButVytvoritNovouDavku
        '
        Me.ButVytvoritNovouDavku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButVytvoritNovouDavku.BackColor = System.Drawing.Color.PaleGreen
        Me.ButVytvoritNovouDavku.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButVytvoritNovouDavku.Location = New System.Drawing.Point(400, 530)
        Me.ButVytvoritNovouDavku.Name = "ButVytvoritNovouDavku"
        Me.ButVytvoritNovouDavku.Size = New System.Drawing.Size(128, 25)
        Me.ButVytvoritNovouDavku.TabIndex = 9
        Me.ButVytvoritNovouDavku.Text = "Vytvořit novou dávku"
        Me.ButVytvoritNovouDavku.UseVisualStyleBackColor = False
        Me.ButVytvoritNovouDavku.Visible = False
        '
        'ButUlozitNovouDavku
        '
        Me.ButUlozitNovouDavku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButUlozitNovouDavku.BackColor = System.Drawing.Color.PaleGreen
        Me.ButUlozitNovouDavku.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButUlozitNovouDavku.Location = New System.Drawing.Point(536, 526)
        Me.ButUlozitNovouDavku.Name = "ButUlozitNovouDavku"
        Me.ButUlozitNovouDavku.Size = New System.Drawing.Size(128, 25)
        Me.ButUlozitNovouDavku.TabIndex = 10
        Me.ButUlozitNovouDavku.Text = "Uložit novou dávku"
        Me.ButUlozitNovouDavku.UseVisualStyleBackColor = False
        Me.ButUlozitNovouDavku.Visible = False
        '
        'ButUkoncitVakcinaci
        '
        Me.ButUkoncitVakcinaci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButUkoncitVakcinaci.BackColor = System.Drawing.Color.PaleGreen
        Me.ButUkoncitVakcinaci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButUkoncitVakcinaci.Location = New System.Drawing.Point(176, 494)
        Me.ButUkoncitVakcinaci.Name = "ButUkoncitVakcinaci"
        Me.ButUkoncitVakcinaci.Size = New System.Drawing.Size(116, 25)
        Me.ButUkoncitVakcinaci.TabIndex = 3
        Me.ButUkoncitVakcinaci.Text = "Ukončit vakcinaci"
        Me.ButUkoncitVakcinaci.UseVisualStyleBackColor = False
        Me.ButUkoncitVakcinaci.Visible = False
        '
        'ButUlozitNovouVakcinaci
        '
        Me.ButUlozitNovouVakcinaci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButUlozitNovouVakcinaci.BackColor = System.Drawing.Color.PaleGreen
        Me.ButUlozitNovouVakcinaci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButUlozitNovouVakcinaci.Location = New System.Drawing.Point(624, 490)
        Me.ButUlozitNovouVakcinaci.Name = "ButUlozitNovouVakcinaci"
        Me.ButUlozitNovouVakcinaci.Size = New System.Drawing.Size(139, 25)
        Me.ButUlozitNovouVakcinaci.TabIndex = 7
        Me.ButUlozitNovouVakcinaci.Text = "Uložit novou vakcinaci"
        Me.ButUlozitNovouVakcinaci.UseVisualStyleBackColor = False
        Me.ButUlozitNovouVakcinaci.Visible = False
        '
        'ButVytvoritVakcinaci
        '
        Me.ButVytvoritVakcinaci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButVytvoritVakcinaci.BackColor = System.Drawing.Color.PaleGreen
        Me.ButVytvoritVakcinaci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButVytvoritVakcinaci.Location = New System.Drawing.Point(478, 496)
        Me.ButVytvoritVakcinaci.Name = "ButVytvoritVakcinaci"
        Me.ButVytvoritVakcinaci.Size = New System.Drawing.Size(108, 25)
        Me.ButVytvoritVakcinaci.TabIndex = 6
        Me.ButVytvoritVakcinaci.Text = "Vytvořit vakcinaci"
        Me.ButVytvoritVakcinaci.UseVisualStyleBackColor = False
        Me.ButVytvoritVakcinaci.Visible = False
        '
        'ButCancelOcko
        '
        Me.ButCancelOcko.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancelOcko.BackColor = System.Drawing.Color.MistyRose
        Me.ButCancelOcko.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancelOcko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButCancelOcko.Location = New System.Drawing.Point(673, 526)
        Me.ButCancelOcko.Name = "ButCancelOcko"
        Me.ButCancelOcko.Size = New System.Drawing.Size(80, 25)
        Me.ButCancelOcko.TabIndex = 11
        Me.ButCancelOcko.Text = "Z&pět"
        Me.ButCancelOcko.UseVisualStyleBackColor = False
        '
        'FrmVakcinace
        '
        Me.FrmVakcinace.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrmVakcinace.Controls.Add(Me.Chk_UkazVsechnyVakciny)
        Me.FrmVakcinace.Controls.Add(Me.Txt_SubIco)
        Me.FrmVakcinace.Controls.Add(Me.Txt_SubNaz)
        Me.FrmVakcinace.Controls.Add(Me.Txt_SubJmePri)
        Me.FrmVakcinace.Controls.Add(Me.Txt_IndikaceJina)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_Indikace6)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_Indikace5)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_Indikace4)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_Indikace3)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_Indikace2)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_Indikace1)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_SubJmePri)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_SubNaz)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_SubIco)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_IndikaceJina)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_Ind6)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_Ind5)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_Ind4)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_Ind3)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_Ind2)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_Ind1)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_Indikace)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_TypOckovani)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_TypOckovani)
        Me.FrmVakcinace.Controls.Add(Me.Lbl_IdVakcinace)
        Me.FrmVakcinace.Controls.Add(Me.Cmb_IdVakcinace)
        Me.FrmVakcinace.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FrmVakcinace.ForeColor = System.Drawing.Color.Navy
        Me.FrmVakcinace.Location = New System.Drawing.Point(26, 10)
        Me.FrmVakcinace.Name = "FrmVakcinace"
        Me.FrmVakcinace.Size = New System.Drawing.Size(370, 464)
        Me.FrmVakcinace.TabIndex = 0
        Me.FrmVakcinace.TabStop = False
        Me.FrmVakcinace.Text = "Vakcinace:"
        '
        'Chk_UkazVsechnyVakciny
        '
        Me.Chk_UkazVsechnyVakciny.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_UkazVsechnyVakciny.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_UkazVsechnyVakciny.Location = New System.Drawing.Point(250, 21)
        Me.Chk_UkazVsechnyVakciny.Name = "Chk_UkazVsechnyVakciny"
        Me.Chk_UkazVsechnyVakciny.Size = New System.Drawing.Size(102, 29)
        Me.Chk_UkazVsechnyVakciny.TabIndex = 1
        Me.Chk_UkazVsechnyVakciny.Text = "ukazovat všechny       vakcíny"
        Me.Chk_UkazVsechnyVakciny.UseVisualStyleBackColor = True
        '
        'Txt_SubIco
        '
        Me.Txt_SubIco.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_SubIco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_SubIco.Location = New System.Drawing.Point(100, 261)
        Me.Txt_SubIco.MaxLength = 8
        Me.Txt_SubIco.Name = "Txt_SubIco"
        Me.Txt_SubIco.ReadOnly = True
        Me.Txt_SubIco.Size = New System.Drawing.Size(100, 21)
        Me.Txt_SubIco.TabIndex = 10
        '
        'Txt_SubNaz
        '
        Me.Txt_SubNaz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_SubNaz.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_SubNaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_SubNaz.Location = New System.Drawing.Point(100, 285)
        Me.Txt_SubNaz.MaxLength = 255
        Me.Txt_SubNaz.Name = "Txt_SubNaz"
        Me.Txt_SubNaz.ReadOnly = True
        Me.Txt_SubNaz.Size = New System.Drawing.Size(252, 21)
        Me.Txt_SubNaz.TabIndex = 11
        '
        'Txt_SubJmePri
        '
        Me.Txt_SubJmePri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_SubJmePri.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_SubJmePri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_SubJmePri.Location = New System.Drawing.Point(100, 309)
        Me.Txt_SubJmePri.MaxLength = 255
        Me.Txt_SubJmePri.Name = "Txt_SubJmePri"
        Me.Txt_SubJmePri.ReadOnly = True
        Me.Txt_SubJmePri.Size = New System.Drawing.Size(252, 21)
        Me.Txt_SubJmePri.TabIndex = 12
        '
        'Txt_IndikaceJina
        '
        Me.Txt_IndikaceJina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_IndikaceJina.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_IndikaceJina.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Txt_IndikaceJina.Location = New System.Drawing.Point(100, 232)
        Me.Txt_IndikaceJina.MaxLength = 255
        Me.Txt_IndikaceJina.Name = "Txt_IndikaceJina"
        Me.Txt_IndikaceJina.Size = New System.Drawing.Size(252, 21)
        Me.Txt_IndikaceJina.TabIndex = 9
        '
        'Cmb_Indikace6
        '
        Me.Cmb_Indikace6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Indikace6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Indikace6.DropDownWidth = 224
        Me.Cmb_Indikace6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_Indikace6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_Indikace6.FormattingEnabled = True
        Me.Cmb_Indikace6.IntegralHeight = False
        Me.Cmb_Indikace6.ItemHeight = 15
        Me.Cmb_Indikace6.Location = New System.Drawing.Point(98, 204)
        Me.Cmb_Indikace6.MaxDropDownItems = 15
        Me.Cmb_Indikace6.MaxLength = 64
        Me.Cmb_Indikace6.Name = "Cmb_Indikace6"
        Me.Cmb_Indikace6.Size = New System.Drawing.Size(252, 23)
        Me.Cmb_Indikace6.TabIndex = 8
        '
        'Cmb_Indikace5
        '
        Me.Cmb_Indikace5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Indikace5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Indikace5.DropDownWidth = 224
        Me.Cmb_Indikace5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_Indikace5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_Indikace5.FormattingEnabled = True
        Me.Cmb_Indikace5.IntegralHeight = False
        Me.Cmb_Indikace5.ItemHeight = 15
        Me.Cmb_Indikace5.Location = New System.Drawing.Point(98, 178)
        Me.Cmb_Indikace5.MaxDropDownItems = 15
        Me.Cmb_Indikace5.MaxLength = 64
        Me.Cmb_Indikace5.Name = "Cmb_Indikace5"
        Me.Cmb_Indikace5.Size = New System.Drawing.Size(252, 23)
        Me.Cmb_Indikace5.TabIndex = 7
        '
        'Cmb_Indikace4
        '
        Me.Cmb_Indikace4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Indikace4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Indikace4.DropDownWidth = 224
        Me.Cmb_Indikace4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_Indikace4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_Indikace4.FormattingEnabled = True
        Me.Cmb_Indikace4.IntegralHeight = False
        Me.Cmb_Indikace4.ItemHeight = 15
        Me.Cmb_Indikace4.Location = New System.Drawing.Point(100, 150)
        Me.Cmb_Indikace4.MaxDropDownItems = 15
        Me.Cmb_Indikace4.MaxLength = 64
        Me.Cmb_Indikace4.Name = "Cmb_Indikace4"
        Me.Cmb_Indikace4.Size = New System.Drawing.Size(252, 23)
        Me.Cmb_Indikace4.TabIndex = 6
        '
        'Cmb_Indikace3
        '
        Me.Cmb_Indikace3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Indikace3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Indikace3.DropDownWidth = 224
        Me.Cmb_Indikace3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_Indikace3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_Indikace3.FormattingEnabled = True
        Me.Cmb_Indikace3.IntegralHeight = False
        Me.Cmb_Indikace3.ItemHeight = 15
        Me.Cmb_Indikace3.Location = New System.Drawing.Point(100, 123)
        Me.Cmb_Indikace3.MaxDropDownItems = 15
        Me.Cmb_Indikace3.MaxLength = 64
        Me.Cmb_Indikace3.Name = "Cmb_Indikace3"
        Me.Cmb_Indikace3.Size = New System.Drawing.Size(252, 23)
        Me.Cmb_Indikace3.TabIndex = 5
        '
        'Cmb_Indikace2
        '
        Me.Cmb_Indikace2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Indikace2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Indikace2.DropDownWidth = 224
        Me.Cmb_Indikace2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_Indikace2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_Indikace2.FormattingEnabled = True
        Me.Cmb_Indikace2.IntegralHeight = False
        Me.Cmb_Indikace2.ItemHeight = 15
        Me.Cmb_Indikace2.Location = New System.Drawing.Point(100, 98)
        Me.Cmb_Indikace2.MaxDropDownItems = 15
        Me.Cmb_Indikace2.MaxLength = 64
        Me.Cmb_Indikace2.Name = "Cmb_Indikace2"
        Me.Cmb_Indikace2.Size = New System.Drawing.Size(252, 23)
        Me.Cmb_Indikace2.TabIndex = 4
        '
        'Cmb_Indikace1
        '
        Me.Cmb_Indikace1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Indikace1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Indikace1.DropDownWidth = 224
        Me.Cmb_Indikace1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_Indikace1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_Indikace1.FormattingEnabled = True
        Me.Cmb_Indikace1.IntegralHeight = False
        Me.Cmb_Indikace1.ItemHeight = 15
        Me.Cmb_Indikace1.Location = New System.Drawing.Point(100, 73)
        Me.Cmb_Indikace1.MaxDropDownItems = 15
        Me.Cmb_Indikace1.MaxLength = 64
        Me.Cmb_Indikace1.Name = "Cmb_Indikace1"
        Me.Cmb_Indikace1.Size = New System.Drawing.Size(252, 23)
        Me.Cmb_Indikace1.TabIndex = 3
        '
        'Lbl_SubJmePri
        '
        Me.Lbl_SubJmePri.AutoSize = True
        Me.Lbl_SubJmePri.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_SubJmePri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_SubJmePri.Location = New System.Drawing.Point(14, 314)
        Me.Lbl_SubJmePri.Name = "Lbl_SubJmePri"
        Me.Lbl_SubJmePri.Size = New System.Drawing.Size(63, 15)
        Me.Lbl_SubJmePri.TabIndex = 48
        Me.Lbl_SubJmePri.Text = "Pracovník:"
        Me.Lbl_SubJmePri.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_SubNaz
        '
        Me.Lbl_SubNaz.AutoSize = True
        Me.Lbl_SubNaz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_SubNaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_SubNaz.Location = New System.Drawing.Point(16, 289)
        Me.Lbl_SubNaz.Name = "Lbl_SubNaz"
        Me.Lbl_SubNaz.Size = New System.Drawing.Size(69, 15)
        Me.Lbl_SubNaz.TabIndex = 48
        Me.Lbl_SubNaz.Text = "Název PZS:"
        Me.Lbl_SubNaz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_SubIco
        '
        Me.Lbl_SubIco.AutoSize = True
        Me.Lbl_SubIco.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_SubIco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_SubIco.Location = New System.Drawing.Point(14, 265)
        Me.Lbl_SubIco.Name = "Lbl_SubIco"
        Me.Lbl_SubIco.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_SubIco.TabIndex = 48
        Me.Lbl_SubIco.Text = "IČO PZS:"
        Me.Lbl_SubIco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_IndikaceJina
        '
        Me.Lbl_IndikaceJina.AutoSize = True
        Me.Lbl_IndikaceJina.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_IndikaceJina.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_IndikaceJina.Location = New System.Drawing.Point(12, 234)
        Me.Lbl_IndikaceJina.Name = "Lbl_IndikaceJina"
        Me.Lbl_IndikaceJina.Size = New System.Drawing.Size(79, 15)
        Me.Lbl_IndikaceJina.TabIndex = 48
        Me.Lbl_IndikaceJina.Text = "Indikace jiná:"
        Me.Lbl_IndikaceJina.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Ind6
        '
        Me.Lbl_Ind6.AutoSize = True
        Me.Lbl_Ind6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Ind6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Ind6.Location = New System.Drawing.Point(74, 210)
        Me.Lbl_Ind6.Name = "Lbl_Ind6"
        Me.Lbl_Ind6.Size = New System.Drawing.Size(17, 15)
        Me.Lbl_Ind6.TabIndex = 48
        Me.Lbl_Ind6.Text = "6."
        Me.Lbl_Ind6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Ind5
        '
        Me.Lbl_Ind5.AutoSize = True
        Me.Lbl_Ind5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Ind5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Ind5.Location = New System.Drawing.Point(72, 184)
        Me.Lbl_Ind5.Name = "Lbl_Ind5"
        Me.Lbl_Ind5.Size = New System.Drawing.Size(17, 15)
        Me.Lbl_Ind5.TabIndex = 48
        Me.Lbl_Ind5.Text = "5."
        Me.Lbl_Ind5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Ind4
        '
        Me.Lbl_Ind4.AutoSize = True
        Me.Lbl_Ind4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Ind4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Ind4.Location = New System.Drawing.Point(74, 156)
        Me.Lbl_Ind4.Name = "Lbl_Ind4"
        Me.Lbl_Ind4.Size = New System.Drawing.Size(17, 15)
        Me.Lbl_Ind4.TabIndex = 48
        Me.Lbl_Ind4.Text = "4."
        Me.Lbl_Ind4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Ind3
        '
        Me.Lbl_Ind3.AutoSize = True
        Me.Lbl_Ind3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Ind3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Ind3.Location = New System.Drawing.Point(74, 130)
        Me.Lbl_Ind3.Name = "Lbl_Ind3"
        Me.Lbl_Ind3.Size = New System.Drawing.Size(17, 15)
        Me.Lbl_Ind3.TabIndex = 48
        Me.Lbl_Ind3.Text = "3."
        Me.Lbl_Ind3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Ind2
        '
        Me.Lbl_Ind2.AutoSize = True
        Me.Lbl_Ind2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Ind2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Ind2.Location = New System.Drawing.Point(76, 104)
        Me.Lbl_Ind2.Name = "Lbl_Ind2"
        Me.Lbl_Ind2.Size = New System.Drawing.Size(17, 15)
        Me.Lbl_Ind2.TabIndex = 48
        Me.Lbl_Ind2.Text = "2."
        Me.Lbl_Ind2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Ind1
        '
        Me.Lbl_Ind1.AutoSize = True
        Me.Lbl_Ind1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Ind1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Ind1.Location = New System.Drawing.Point(74, 78)
        Me.Lbl_Ind1.Name = "Lbl_Ind1"
        Me.Lbl_Ind1.Size = New System.Drawing.Size(17, 15)
        Me.Lbl_Ind1.TabIndex = 48
        Me.Lbl_Ind1.Text = "1."
        Me.Lbl_Ind1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Indikace
        '
        Me.Lbl_Indikace.AutoSize = True
        Me.Lbl_Indikace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_Indikace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_Indikace.Location = New System.Drawing.Point(10, 78)
        Me.Lbl_Indikace.Name = "Lbl_Indikace"
        Me.Lbl_Indikace.Size = New System.Drawing.Size(56, 15)
        Me.Lbl_Indikace.TabIndex = 48
        Me.Lbl_Indikace.Text = "Indikace:"
        Me.Lbl_Indikace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TypOckovani
        '
        Me.Lbl_TypOckovani.AutoSize = True
        Me.Lbl_TypOckovani.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_TypOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_TypOckovani.Location = New System.Drawing.Point(10, 53)
        Me.Lbl_TypOckovani.Name = "Lbl_TypOckovani"
        Me.Lbl_TypOckovani.Size = New System.Drawing.Size(79, 15)
        Me.Lbl_TypOckovani.TabIndex = 47
        Me.Lbl_TypOckovani.Text = "Typ očkování:"
        Me.Lbl_TypOckovani.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_TypOckovani
        '
        Me.Cmb_TypOckovani.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_TypOckovani.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TypOckovani.DropDownWidth = 224
        Me.Cmb_TypOckovani.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_TypOckovani.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_TypOckovani.FormattingEnabled = True
        Me.Cmb_TypOckovani.IntegralHeight = False
        Me.Cmb_TypOckovani.ItemHeight = 15
        Me.Cmb_TypOckovani.Location = New System.Drawing.Point(100, 47)
        Me.Cmb_TypOckovani.MaxDropDownItems = 15
        Me.Cmb_TypOckovani.MaxLength = 64
        Me.Cmb_TypOckovani.Name = "Cmb_TypOckovani"
        Me.Cmb_TypOckovani.Size = New System.Drawing.Size(252, 23)
        Me.Cmb_TypOckovani.TabIndex = 2
        '
        'Lbl_IdVakcinace
        '
        Me.Lbl_IdVakcinace.AutoSize = True
        Me.Lbl_IdVakcinace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lbl_IdVakcinace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl_IdVakcinace.Location = New System.Drawing.Point(10, 25)
        Me.Lbl_IdVakcinace.Name = "Lbl_IdVakcinace"
        Me.Lbl_IdVakcinace.Size = New System.Drawing.Size(79, 15)
        Me.Lbl_IdVakcinace.TabIndex = 45
        Me.Lbl_IdVakcinace.Text = "ID vakcinace:"
        Me.Lbl_IdVakcinace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_IdVakcinace
        '
        Me.Cmb_IdVakcinace.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_IdVakcinace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IdVakcinace.DropDownWidth = 224
        Me.Cmb_IdVakcinace.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cmb_IdVakcinace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Cmb_IdVakcinace.ForeColor = System.Drawing.Color.Blue
        Me.Cmb_IdVakcinace.FormattingEnabled = True
        Me.Cmb_IdVakcinace.IntegralHeight = False
        Me.Cmb_IdVakcinace.ItemHeight = 15
        Me.Cmb_IdVakcinace.Location = New System.Drawing.Point(100, 20)
        Me.Cmb_IdVakcinace.MaxDropDownItems = 15
        Me.Cmb_IdVakcinace.MaxLength = 64
        Me.Cmb_IdVakcinace.Name = "Cmb_IdVakcinace"
        Me.Cmb_IdVakcinace.Size = New System.Drawing.Size(146, 23)
        Me.Cmb_IdVakcinace.TabIndex = 0
        '
        'FormIsin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancelMain
        Me.ClientSize = New System.Drawing.Size(1420, 594)
        Me.Controls.Add(Me.PanelOcko)
        Me.Controls.Add(Me.PanelMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(900, 200)
        Me.Name = "FormIsin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.PanelMain.ResumeLayout(False)
        Me.FrmPrac.ResumeLayout(False)
        Me.FrmPrac.PerformLayout()
        Me.FrmPac.ResumeLayout(False)
        Me.FrmPac.PerformLayout()
        Me.PanelOcko.ResumeLayout(False)
        Me.PanelOcko.PerformLayout()
        Me.FrmDavky.ResumeLayout(False)
        Me.FrmDavky.PerformLayout()
        Me.FrmVakcinace.ResumeLayout(False)
        Me.FrmVakcinace.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
