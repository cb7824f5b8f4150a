Partial Class Fakturos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fakturos))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.tabcontrolFakturos = New System.Windows.Forms.TabControl()
        Me.tabSarasas = New System.Windows.Forms.TabPage()
        Me.lblVisoSumabePvm = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckRodytiLaikotarpyje = New System.Windows.Forms.CheckBox()
        Me.DateFakturosIki = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DateFakturosNuo = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblVisoFakturu = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckRodytiTikArchyvuotas = New System.Windows.Forms.CheckBox()
        Me.CheckRodytiTikIsankstines = New System.Windows.Forms.CheckBox()
        Me.CheckRodytiArchyvuotas = New System.Windows.Forms.CheckBox()
        Me.checkRodytiTikNeapmoketas = New System.Windows.Forms.CheckBox()
        Me.checkRodytiTikApmoketas = New System.Windows.Forms.CheckBox()
        Me.checkRodytiIsankstines = New System.Windows.Forms.CheckBox()
        Me.txtFakturosPaieska = New System.Windows.Forms.TextBox()
        Me.lblPaieska = New System.Windows.Forms.Label()
        Me.btnPerziureti = New System.Windows.Forms.Button()
        Me.btnNauja = New System.Windows.Forms.Button()
        Me.btnIstrinti = New System.Windows.Forms.Button()
        Me.btnRedaguoti = New System.Windows.Forms.Button()
        Me.tabNaujas = New System.Windows.Forms.TabPage()
        Me.cmbTikslumas = New System.Windows.Forms.ComboBox()
        Me.txtVisoSuma = New System.Windows.Forms.TextBox()
        Me.lblViso = New System.Windows.Forms.Label()
        Me.txtPVMSuma = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblPVM = New System.Windows.Forms.Label()
        Me.txtSuma = New System.Windows.Forms.TextBox()
        Me.lblSuma = New System.Windows.Forms.Label()
        Me.txtPastabos = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.colPavadinimas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMatVnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKaina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKiekis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSuma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmbPvmIds = New System.Windows.Forms.ComboBox()
        Me.GroupBoxBankai = New System.Windows.Forms.GroupBox()
        Me.CheckSpausdGlobal = New System.Windows.Forms.CheckBox()
        Me.CheckPasirinktiBankai = New System.Windows.Forms.CheckBox()
        Me.BtnPasirinktiGavejoBankus = New System.Windows.Forms.Button()
        Me.CheckSpausdintiTikPagrindine = New System.Windows.Forms.CheckBox()
        Me.CmbPvmPasirinkimas = New System.Windows.Forms.ComboBox()
        Me.cmbFakturosSerija = New System.Windows.Forms.ComboBox()
        Me.txtFakturosNumeris = New System.Windows.Forms.TextBox()
        Me.checkAutoNr = New System.Windows.Forms.CheckBox()
        Me.lblApmokejimoData = New System.Windows.Forms.Label()
        Me.dateApmokejimoDataPicker = New System.Windows.Forms.DateTimePicker()
        Me.lblFakturosID = New System.Windows.Forms.Label()
        Me.checkNepausdintiApmTermino = New System.Windows.Forms.CheckBox()
        Me.checkPvmSaskaita = New System.Windows.Forms.CheckBox()
        Me.checkAtvirkstinisPVM = New System.Windows.Forms.CheckBox()
        Me.checkIsankstine = New System.Windows.Forms.CheckBox()
        Me.checkApmoketa = New System.Windows.Forms.CheckBox()
        Me.checkKreditine = New System.Windows.Forms.CheckBox()
        Me.cmbNuolaida = New System.Windows.Forms.ComboBox()
        Me.txtValiuta = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dateFakturos = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dateApmokejimo = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.checkProcentineNuolaida = New System.Windows.Forms.CheckBox()
        Me.lblPVMProcentas = New System.Windows.Forms.Label()
        Me.lblNuolaidosDydis = New System.Windows.Forms.Label()
        Me.txtNuolaidosDydis = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckIssaugotiPirkejaIDb = New System.Windows.Forms.CheckBox()
        Me.CheckSpausdintiPirmaGavejoBanka = New System.Windows.Forms.CheckBox()
        Me.LblGavejoBankas = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.txtGPareigos = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.checkGavejasFizinis = New System.Windows.Forms.CheckBox()
        Me.lblImonesKodas = New System.Windows.Forms.Label()
        Me.txtGTelefonas = New System.Windows.Forms.TextBox()
        Me.txtGKodas = New System.Windows.Forms.TextBox()
        Me.txtGGavo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnPasirinktiGaveja = New System.Windows.Forms.Button()
        Me.txtGAdresas = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtGElpastas = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGPvm = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtGPavadinimas = New System.Windows.Forms.TextBox()
        Me.lblPavadinimas = New System.Windows.Forms.Label()
        Me.btnIsvalyti = New System.Windows.Forms.Button()
        Me.btnIrasytiFaktura = New System.Windows.Forms.Button()
        Me.TabBankai = New System.Windows.Forms.TabPage()
        Me.BtnAtsauktiBankuPasirinkima = New System.Windows.Forms.Button()
        Me.BtnPasirinktiBankus = New System.Windows.Forms.Button()
        Me.datagridBankuPasirinkimas = New System.Windows.Forms.DataGridView()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpausdinti = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPagrindine = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBankoPavadinimas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaskaita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKodas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSwift = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdresas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.perziurosKontekstinisMeniu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PeržiūrėtiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneruotiPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneruotiPDFAnglųKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneruotiPDFLietuviųanglųKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchyvuotiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SiųstiElPaštuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.kurtiKontekstinisMeniu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NaujaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagalPažymėtąToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabcontrolFakturos.SuspendLayout()
        Me.tabSarasas.SuspendLayout()
        Me.tabNaujas.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxBankai.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabBankai.SuspendLayout()
        CType(Me.datagridBankuPasirinkimas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.perziurosKontekstinisMeniu.SuspendLayout()
        Me.kurtiKontekstinisMeniu.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(913, 460)
        Me.DataGridView1.TabIndex = 0
        '
        'tabcontrolFakturos
        '
        Me.tabcontrolFakturos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabcontrolFakturos.Controls.Add(Me.tabSarasas)
        Me.tabcontrolFakturos.Controls.Add(Me.tabNaujas)
        Me.tabcontrolFakturos.Controls.Add(Me.TabBankai)
        Me.tabcontrolFakturos.Location = New System.Drawing.Point(12, 12)
        Me.tabcontrolFakturos.Name = "tabcontrolFakturos"
        Me.tabcontrolFakturos.SelectedIndex = 0
        Me.tabcontrolFakturos.Size = New System.Drawing.Size(933, 598)
        Me.tabcontrolFakturos.TabIndex = 1
        '
        'tabSarasas
        '
        Me.tabSarasas.Controls.Add(Me.lblVisoSumabePvm)
        Me.tabSarasas.Controls.Add(Me.Label18)
        Me.tabSarasas.Controls.Add(Me.CheckRodytiLaikotarpyje)
        Me.tabSarasas.Controls.Add(Me.DateFakturosIki)
        Me.tabSarasas.Controls.Add(Me.Label17)
        Me.tabSarasas.Controls.Add(Me.Label14)
        Me.tabSarasas.Controls.Add(Me.Label13)
        Me.tabSarasas.Controls.Add(Me.DateFakturosNuo)
        Me.tabSarasas.Controls.Add(Me.Button1)
        Me.tabSarasas.Controls.Add(Me.lblVisoFakturu)
        Me.tabSarasas.Controls.Add(Me.Label12)
        Me.tabSarasas.Controls.Add(Me.CheckRodytiTikArchyvuotas)
        Me.tabSarasas.Controls.Add(Me.CheckRodytiTikIsankstines)
        Me.tabSarasas.Controls.Add(Me.CheckRodytiArchyvuotas)
        Me.tabSarasas.Controls.Add(Me.checkRodytiTikNeapmoketas)
        Me.tabSarasas.Controls.Add(Me.checkRodytiTikApmoketas)
        Me.tabSarasas.Controls.Add(Me.checkRodytiIsankstines)
        Me.tabSarasas.Controls.Add(Me.txtFakturosPaieska)
        Me.tabSarasas.Controls.Add(Me.lblPaieska)
        Me.tabSarasas.Controls.Add(Me.btnPerziureti)
        Me.tabSarasas.Controls.Add(Me.btnNauja)
        Me.tabSarasas.Controls.Add(Me.btnIstrinti)
        Me.tabSarasas.Controls.Add(Me.btnRedaguoti)
        Me.tabSarasas.Controls.Add(Me.DataGridView1)
        Me.tabSarasas.Location = New System.Drawing.Point(4, 22)
        Me.tabSarasas.Name = "tabSarasas"
        Me.tabSarasas.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSarasas.Size = New System.Drawing.Size(925, 572)
        Me.tabSarasas.TabIndex = 0
        Me.tabSarasas.Text = "Sąrašas"
        Me.tabSarasas.UseVisualStyleBackColor = True
        '
        'lblVisoSumabePvm
        '
        Me.lblVisoSumabePvm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVisoSumabePvm.AutoSize = True
        Me.lblVisoSumabePvm.Location = New System.Drawing.Point(237, 469)
        Me.lblVisoSumabePvm.Name = "lblVisoSumabePvm"
        Me.lblVisoSumabePvm.Size = New System.Drawing.Size(10, 13)
        Me.lblVisoSumabePvm.TabIndex = 23
        Me.lblVisoSumabePvm.Text = "-"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(141, 469)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Viso faktūrų suma:"
        '
        'CheckRodytiLaikotarpyje
        '
        Me.CheckRodytiLaikotarpyje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckRodytiLaikotarpyje.AutoSize = True
        Me.CheckRodytiLaikotarpyje.Location = New System.Drawing.Point(352, 503)
        Me.CheckRodytiLaikotarpyje.Name = "CheckRodytiLaikotarpyje"
        Me.CheckRodytiLaikotarpyje.Size = New System.Drawing.Size(112, 17)
        Me.CheckRodytiLaikotarpyje.TabIndex = 21
        Me.CheckRodytiLaikotarpyje.Text = "Rodyti laikotarpyje"
        Me.CheckRodytiLaikotarpyje.UseVisualStyleBackColor = True
        '
        'DateFakturosIki
        '
        Me.DateFakturosIki.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DateFakturosIki.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateFakturosIki.Location = New System.Drawing.Point(264, 501)
        Me.DateFakturosIki.Name = "DateFakturosIki"
        Me.DateFakturosIki.Size = New System.Drawing.Size(81, 20)
        Me.DateFakturosIki.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(237, 503)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 13)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Iki:"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(114, 503)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Nuo:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 503)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Filtruoti faktūras"
        '
        'DateFakturosNuo
        '
        Me.DateFakturosNuo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DateFakturosNuo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateFakturosNuo.Location = New System.Drawing.Point(150, 501)
        Me.DateFakturosNuo.Name = "DateFakturosNuo"
        Me.DateFakturosNuo.Size = New System.Drawing.Size(81, 20)
        Me.DateFakturosNuo.TabIndex = 16
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(844, 498)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Test gen"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblVisoFakturu
        '
        Me.lblVisoFakturu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVisoFakturu.AutoSize = True
        Me.lblVisoFakturu.Location = New System.Drawing.Point(113, 469)
        Me.lblVisoFakturu.Name = "lblVisoFakturu"
        Me.lblVisoFakturu.Size = New System.Drawing.Size(10, 13)
        Me.lblVisoFakturu.TabIndex = 14
        Me.lblVisoFakturu.Text = "-"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 469)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Viso faktūrų sąraše:"
        '
        'CheckRodytiTikArchyvuotas
        '
        Me.CheckRodytiTikArchyvuotas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckRodytiTikArchyvuotas.AutoSize = True
        Me.CheckRodytiTikArchyvuotas.Location = New System.Drawing.Point(321, 549)
        Me.CheckRodytiTikArchyvuotas.Name = "CheckRodytiTikArchyvuotas"
        Me.CheckRodytiTikArchyvuotas.Size = New System.Drawing.Size(131, 17)
        Me.CheckRodytiTikArchyvuotas.TabIndex = 12
        Me.CheckRodytiTikArchyvuotas.Text = "Rodyti tik archyvuotas"
        Me.CheckRodytiTikArchyvuotas.UseVisualStyleBackColor = True
        '
        'CheckRodytiTikIsankstines
        '
        Me.CheckRodytiTikIsankstines.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckRodytiTikIsankstines.AutoSize = True
        Me.CheckRodytiTikIsankstines.Location = New System.Drawing.Point(192, 549)
        Me.CheckRodytiTikIsankstines.Name = "CheckRodytiTikIsankstines"
        Me.CheckRodytiTikIsankstines.Size = New System.Drawing.Size(125, 17)
        Me.CheckRodytiTikIsankstines.TabIndex = 11
        Me.CheckRodytiTikIsankstines.Text = "Rodyti tik išankstines"
        Me.CheckRodytiTikIsankstines.UseVisualStyleBackColor = True
        '
        'CheckRodytiArchyvuotas
        '
        Me.CheckRodytiArchyvuotas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckRodytiArchyvuotas.AutoSize = True
        Me.CheckRodytiArchyvuotas.Checked = True
        Me.CheckRodytiArchyvuotas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckRodytiArchyvuotas.Location = New System.Drawing.Point(321, 527)
        Me.CheckRodytiArchyvuotas.Name = "CheckRodytiArchyvuotas"
        Me.CheckRodytiArchyvuotas.Size = New System.Drawing.Size(117, 17)
        Me.CheckRodytiArchyvuotas.TabIndex = 10
        Me.CheckRodytiArchyvuotas.Text = "Rodyti archyvuotas"
        Me.CheckRodytiArchyvuotas.UseVisualStyleBackColor = True
        '
        'checkRodytiTikNeapmoketas
        '
        Me.checkRodytiTikNeapmoketas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.checkRodytiTikNeapmoketas.AutoSize = True
        Me.checkRodytiTikNeapmoketas.Location = New System.Drawing.Point(458, 527)
        Me.checkRodytiTikNeapmoketas.Name = "checkRodytiTikNeapmoketas"
        Me.checkRodytiTikNeapmoketas.Size = New System.Drawing.Size(137, 17)
        Me.checkRodytiTikNeapmoketas.TabIndex = 9
        Me.checkRodytiTikNeapmoketas.Text = "Rodyti tik neapmokėtas"
        Me.checkRodytiTikNeapmoketas.UseVisualStyleBackColor = True
        '
        'checkRodytiTikApmoketas
        '
        Me.checkRodytiTikApmoketas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.checkRodytiTikApmoketas.AutoSize = True
        Me.checkRodytiTikApmoketas.Location = New System.Drawing.Point(458, 549)
        Me.checkRodytiTikApmoketas.Name = "checkRodytiTikApmoketas"
        Me.checkRodytiTikApmoketas.Size = New System.Drawing.Size(125, 17)
        Me.checkRodytiTikApmoketas.TabIndex = 8
        Me.checkRodytiTikApmoketas.Text = "Rodyti tik apmokėtas"
        Me.checkRodytiTikApmoketas.UseVisualStyleBackColor = True
        '
        'checkRodytiIsankstines
        '
        Me.checkRodytiIsankstines.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.checkRodytiIsankstines.AutoSize = True
        Me.checkRodytiIsankstines.Checked = True
        Me.checkRodytiIsankstines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkRodytiIsankstines.Location = New System.Drawing.Point(192, 527)
        Me.checkRodytiIsankstines.Name = "checkRodytiIsankstines"
        Me.checkRodytiIsankstines.Size = New System.Drawing.Size(111, 17)
        Me.checkRodytiIsankstines.TabIndex = 7
        Me.checkRodytiIsankstines.Text = "Rodyti išankstines"
        Me.checkRodytiIsankstines.UseVisualStyleBackColor = True
        '
        'txtFakturosPaieska
        '
        Me.txtFakturosPaieska.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFakturosPaieska.Location = New System.Drawing.Point(54, 527)
        Me.txtFakturosPaieska.Name = "txtFakturosPaieska"
        Me.txtFakturosPaieska.Size = New System.Drawing.Size(132, 20)
        Me.txtFakturosPaieska.TabIndex = 6
        '
        'lblPaieska
        '
        Me.lblPaieska.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPaieska.AutoSize = True
        Me.lblPaieska.Location = New System.Drawing.Point(7, 530)
        Me.lblPaieska.Name = "lblPaieska"
        Me.lblPaieska.Size = New System.Drawing.Size(41, 13)
        Me.lblPaieska.TabIndex = 5
        Me.lblPaieska.Text = "Ieškoti:"
        '
        'btnPerziureti
        '
        Me.btnPerziureti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPerziureti.Location = New System.Drawing.Point(601, 523)
        Me.btnPerziureti.Name = "btnPerziureti"
        Me.btnPerziureti.Size = New System.Drawing.Size(75, 23)
        Me.btnPerziureti.TabIndex = 4
        Me.btnPerziureti.Text = "&Veiksmai >>"
        Me.btnPerziureti.UseVisualStyleBackColor = True
        '
        'btnNauja
        '
        Me.btnNauja.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNauja.Location = New System.Drawing.Point(682, 523)
        Me.btnNauja.Name = "btnNauja"
        Me.btnNauja.Size = New System.Drawing.Size(75, 23)
        Me.btnNauja.TabIndex = 3
        Me.btnNauja.Text = "&Kurti >>"
        Me.btnNauja.UseVisualStyleBackColor = True
        '
        'btnIstrinti
        '
        Me.btnIstrinti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIstrinti.Location = New System.Drawing.Point(763, 523)
        Me.btnIstrinti.Name = "btnIstrinti"
        Me.btnIstrinti.Size = New System.Drawing.Size(75, 23)
        Me.btnIstrinti.TabIndex = 2
        Me.btnIstrinti.Text = "&Ištrinti"
        Me.btnIstrinti.UseVisualStyleBackColor = True
        '
        'btnRedaguoti
        '
        Me.btnRedaguoti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRedaguoti.Location = New System.Drawing.Point(844, 523)
        Me.btnRedaguoti.Name = "btnRedaguoti"
        Me.btnRedaguoti.Size = New System.Drawing.Size(75, 23)
        Me.btnRedaguoti.TabIndex = 1
        Me.btnRedaguoti.Text = "&Redaguoti"
        Me.btnRedaguoti.UseVisualStyleBackColor = True
        '
        'tabNaujas
        '
        Me.tabNaujas.Controls.Add(Me.cmbTikslumas)
        Me.tabNaujas.Controls.Add(Me.txtVisoSuma)
        Me.tabNaujas.Controls.Add(Me.lblViso)
        Me.tabNaujas.Controls.Add(Me.txtPVMSuma)
        Me.tabNaujas.Controls.Add(Me.Label9)
        Me.tabNaujas.Controls.Add(Me.lblPVM)
        Me.tabNaujas.Controls.Add(Me.txtSuma)
        Me.tabNaujas.Controls.Add(Me.lblSuma)
        Me.tabNaujas.Controls.Add(Me.txtPastabos)
        Me.tabNaujas.Controls.Add(Me.Label26)
        Me.tabNaujas.Controls.Add(Me.DataGridView2)
        Me.tabNaujas.Controls.Add(Me.GroupBox2)
        Me.tabNaujas.Controls.Add(Me.GroupBox1)
        Me.tabNaujas.Controls.Add(Me.btnIsvalyti)
        Me.tabNaujas.Controls.Add(Me.btnIrasytiFaktura)
        Me.tabNaujas.Location = New System.Drawing.Point(4, 22)
        Me.tabNaujas.Name = "tabNaujas"
        Me.tabNaujas.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNaujas.Size = New System.Drawing.Size(925, 572)
        Me.tabNaujas.TabIndex = 1
        Me.tabNaujas.Text = "Nauja"
        Me.tabNaujas.UseVisualStyleBackColor = True
        '
        'cmbTikslumas
        '
        Me.cmbTikslumas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbTikslumas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTikslumas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTikslumas.Items.AddRange(New Object() {"2", "3", "4", "5"})
        Me.cmbTikslumas.Location = New System.Drawing.Point(164, 483)
        Me.cmbTikslumas.Name = "cmbTikslumas"
        Me.cmbTikslumas.Size = New System.Drawing.Size(43, 21)
        Me.cmbTikslumas.TabIndex = 51
        '
        'txtVisoSuma
        '
        Me.txtVisoSuma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVisoSuma.Location = New System.Drawing.Point(819, 486)
        Me.txtVisoSuma.Name = "txtVisoSuma"
        Me.txtVisoSuma.ReadOnly = True
        Me.txtVisoSuma.Size = New System.Drawing.Size(100, 20)
        Me.txtVisoSuma.TabIndex = 75
        Me.txtVisoSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblViso
        '
        Me.lblViso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViso.AutoSize = True
        Me.lblViso.Location = New System.Drawing.Point(788, 486)
        Me.lblViso.Name = "lblViso"
        Me.lblViso.Size = New System.Drawing.Size(27, 13)
        Me.lblViso.TabIndex = 74
        Me.lblViso.Text = "Viso"
        '
        'txtPVMSuma
        '
        Me.txtPVMSuma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPVMSuma.Location = New System.Drawing.Point(682, 486)
        Me.txtPVMSuma.Name = "txtPVMSuma"
        Me.txtPVMSuma.ReadOnly = True
        Me.txtPVMSuma.Size = New System.Drawing.Size(100, 20)
        Me.txtPVMSuma.TabIndex = 73
        Me.txtPVMSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 486)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 13)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Tikslumas (skaičiai po kablelio)"
        '
        'lblPVM
        '
        Me.lblPVM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPVM.AutoSize = True
        Me.lblPVM.Location = New System.Drawing.Point(646, 486)
        Me.lblPVM.Name = "lblPVM"
        Me.lblPVM.Size = New System.Drawing.Size(30, 13)
        Me.lblPVM.TabIndex = 72
        Me.lblPVM.Text = "PVM"
        '
        'txtSuma
        '
        Me.txtSuma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuma.Location = New System.Drawing.Point(540, 486)
        Me.txtSuma.Name = "txtSuma"
        Me.txtSuma.ReadOnly = True
        Me.txtSuma.Size = New System.Drawing.Size(100, 20)
        Me.txtSuma.TabIndex = 71
        Me.txtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSuma
        '
        Me.lblSuma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSuma.AutoSize = True
        Me.lblSuma.Location = New System.Drawing.Point(500, 486)
        Me.lblSuma.Name = "lblSuma"
        Me.lblSuma.Size = New System.Drawing.Size(34, 13)
        Me.lblSuma.TabIndex = 70
        Me.lblSuma.Text = "Suma"
        '
        'txtPastabos
        '
        Me.txtPastabos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPastabos.Location = New System.Drawing.Point(63, 515)
        Me.txtPastabos.Name = "txtPastabos"
        Me.txtPastabos.Size = New System.Drawing.Size(856, 20)
        Me.txtPastabos.TabIndex = 20
        '
        'Label26
        '
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 518)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 68
        Me.Label26.Text = "Pastabos"
        '
        'DataGridView2
        '
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPavadinimas, Me.colMatVnt, Me.colKaina, Me.colKiekis, Me.colSuma})
        Me.DataGridView2.Location = New System.Drawing.Point(9, 306)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(910, 174)
        Me.DataGridView2.TabIndex = 19
        '
        'colPavadinimas
        '
        Me.colPavadinimas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPavadinimas.FillWeight = 36.00974!
        Me.colPavadinimas.HeaderText = "Pavadinimas"
        Me.colPavadinimas.Name = "colPavadinimas"
        '
        'colMatVnt
        '
        Me.colMatVnt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colMatVnt.DefaultCellStyle = DataGridViewCellStyle21
        Me.colMatVnt.HeaderText = "Mat. vnt"
        Me.colMatVnt.Name = "colMatVnt"
        Me.colMatVnt.Width = 60
        '
        'colKaina
        '
        Me.colKaina.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.NullValue = "0"
        Me.colKaina.DefaultCellStyle = DataGridViewCellStyle22
        Me.colKaina.FillWeight = 291.9708!
        Me.colKaina.HeaderText = "Kaina"
        Me.colKaina.Name = "colKaina"
        '
        'colKiekis
        '
        Me.colKiekis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.NullValue = "0"
        Me.colKiekis.DefaultCellStyle = DataGridViewCellStyle23
        Me.colKiekis.FillWeight = 36.00974!
        Me.colKiekis.HeaderText = "Kiekis"
        Me.colKiekis.Name = "colKiekis"
        '
        'colSuma
        '
        Me.colSuma.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.NullValue = "0"
        Me.colSuma.DefaultCellStyle = DataGridViewCellStyle24
        Me.colSuma.FillWeight = 36.00974!
        Me.colSuma.HeaderText = "Suma"
        Me.colSuma.Name = "colSuma"
        Me.colSuma.ReadOnly = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CmbPvmIds)
        Me.GroupBox2.Controls.Add(Me.GroupBoxBankai)
        Me.GroupBox2.Controls.Add(Me.CmbPvmPasirinkimas)
        Me.GroupBox2.Controls.Add(Me.cmbFakturosSerija)
        Me.GroupBox2.Controls.Add(Me.txtFakturosNumeris)
        Me.GroupBox2.Controls.Add(Me.checkAutoNr)
        Me.GroupBox2.Controls.Add(Me.lblApmokejimoData)
        Me.GroupBox2.Controls.Add(Me.dateApmokejimoDataPicker)
        Me.GroupBox2.Controls.Add(Me.lblFakturosID)
        Me.GroupBox2.Controls.Add(Me.checkNepausdintiApmTermino)
        Me.GroupBox2.Controls.Add(Me.checkPvmSaskaita)
        Me.GroupBox2.Controls.Add(Me.checkAtvirkstinisPVM)
        Me.GroupBox2.Controls.Add(Me.checkIsankstine)
        Me.GroupBox2.Controls.Add(Me.checkApmoketa)
        Me.GroupBox2.Controls.Add(Me.checkKreditine)
        Me.GroupBox2.Controls.Add(Me.cmbNuolaida)
        Me.GroupBox2.Controls.Add(Me.txtValiuta)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.dateFakturos)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.dateApmokejimo)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.checkProcentineNuolaida)
        Me.GroupBox2.Controls.Add(Me.lblPVMProcentas)
        Me.GroupBox2.Controls.Add(Me.lblNuolaidosDydis)
        Me.GroupBox2.Controls.Add(Me.txtNuolaidosDydis)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(449, 294)
        Me.GroupBox2.TabIndex = 67
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Faktūros duomenys"
        '
        'CmbPvmIds
        '
        Me.CmbPvmIds.FormattingEnabled = True
        Me.CmbPvmIds.Location = New System.Drawing.Point(380, 190)
        Me.CmbPvmIds.Name = "CmbPvmIds"
        Me.CmbPvmIds.Size = New System.Drawing.Size(45, 21)
        Me.CmbPvmIds.TabIndex = 59
        Me.CmbPvmIds.Visible = False
        '
        'GroupBoxBankai
        '
        Me.GroupBoxBankai.Controls.Add(Me.CheckSpausdGlobal)
        Me.GroupBoxBankai.Controls.Add(Me.CheckPasirinktiBankai)
        Me.GroupBoxBankai.Controls.Add(Me.BtnPasirinktiGavejoBankus)
        Me.GroupBoxBankai.Controls.Add(Me.CheckSpausdintiTikPagrindine)
        Me.GroupBoxBankai.Location = New System.Drawing.Point(9, 247)
        Me.GroupBoxBankai.Name = "GroupBoxBankai"
        Me.GroupBoxBankai.Size = New System.Drawing.Size(405, 47)
        Me.GroupBoxBankai.TabIndex = 58
        Me.GroupBoxBankai.TabStop = False
        Me.GroupBoxBankai.Text = "Banko sąskaitų spausdinimas"
        '
        'CheckSpausdGlobal
        '
        Me.CheckSpausdGlobal.Location = New System.Drawing.Point(94, 16)
        Me.CheckSpausdGlobal.Name = "CheckSpausdGlobal"
        Me.CheckSpausdGlobal.Size = New System.Drawing.Size(104, 31)
        Me.CheckSpausdGlobal.TabIndex = 18
        Me.CheckSpausdGlobal.Text = "Pagal globalius nustatymus"
        Me.CheckSpausdGlobal.UseVisualStyleBackColor = True
        '
        'CheckPasirinktiBankai
        '
        Me.CheckPasirinktiBankai.AutoSize = True
        Me.CheckPasirinktiBankai.Enabled = False
        Me.CheckPasirinktiBankai.Location = New System.Drawing.Point(315, 23)
        Me.CheckPasirinktiBankai.Name = "CheckPasirinktiBankai"
        Me.CheckPasirinktiBankai.Size = New System.Drawing.Size(84, 17)
        Me.CheckPasirinktiBankai.TabIndex = 57
        Me.CheckPasirinktiBankai.Text = "Pasirinkimas"
        Me.CheckPasirinktiBankai.UseVisualStyleBackColor = True
        '
        'BtnPasirinktiGavejoBankus
        '
        Me.BtnPasirinktiGavejoBankus.Location = New System.Drawing.Point(6, 21)
        Me.BtnPasirinktiGavejoBankus.Name = "BtnPasirinktiGavejoBankus"
        Me.BtnPasirinktiGavejoBankus.Size = New System.Drawing.Size(82, 20)
        Me.BtnPasirinktiGavejoBankus.TabIndex = 16
        Me.BtnPasirinktiGavejoBankus.Text = "Pasirinkti"
        Me.BtnPasirinktiGavejoBankus.UseVisualStyleBackColor = True
        '
        'CheckSpausdintiTikPagrindine
        '
        Me.CheckSpausdintiTikPagrindine.AutoSize = True
        Me.CheckSpausdintiTikPagrindine.Location = New System.Drawing.Point(207, 23)
        Me.CheckSpausdintiTikPagrindine.Name = "CheckSpausdintiTikPagrindine"
        Me.CheckSpausdintiTikPagrindine.Size = New System.Drawing.Size(93, 17)
        Me.CheckSpausdintiTikPagrindine.TabIndex = 17
        Me.CheckSpausdintiTikPagrindine.Text = "Tik pagrindinė"
        Me.CheckSpausdintiTikPagrindine.UseVisualStyleBackColor = True
        '
        'CmbPvmPasirinkimas
        '
        Me.CmbPvmPasirinkimas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPvmPasirinkimas.FormattingEnabled = True
        Me.CmbPvmPasirinkimas.Location = New System.Drawing.Point(99, 144)
        Me.CmbPvmPasirinkimas.Name = "CmbPvmPasirinkimas"
        Me.CmbPvmPasirinkimas.Size = New System.Drawing.Size(126, 21)
        Me.CmbPvmPasirinkimas.TabIndex = 10
        '
        'cmbFakturosSerija
        '
        Me.cmbFakturosSerija.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFakturosSerija.FormattingEnabled = True
        Me.cmbFakturosSerija.Location = New System.Drawing.Point(99, 14)
        Me.cmbFakturosSerija.Name = "cmbFakturosSerija"
        Me.cmbFakturosSerija.Size = New System.Drawing.Size(88, 21)
        Me.cmbFakturosSerija.TabIndex = 1
        '
        'txtFakturosNumeris
        '
        Me.txtFakturosNumeris.Location = New System.Drawing.Point(99, 39)
        Me.txtFakturosNumeris.Name = "txtFakturosNumeris"
        Me.txtFakturosNumeris.ReadOnly = True
        Me.txtFakturosNumeris.Size = New System.Drawing.Size(88, 20)
        Me.txtFakturosNumeris.TabIndex = 2
        '
        'checkAutoNr
        '
        Me.checkAutoNr.AutoSize = True
        Me.checkAutoNr.Checked = True
        Me.checkAutoNr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkAutoNr.Location = New System.Drawing.Point(210, 42)
        Me.checkAutoNr.Name = "checkAutoNr"
        Me.checkAutoNr.Size = New System.Drawing.Size(99, 17)
        Me.checkAutoNr.TabIndex = 3
        Me.checkAutoNr.Text = "Autonumeracija"
        Me.checkAutoNr.UseVisualStyleBackColor = True
        '
        'lblApmokejimoData
        '
        Me.lblApmokejimoData.Location = New System.Drawing.Point(99, 224)
        Me.lblApmokejimoData.Name = "lblApmokejimoData"
        Me.lblApmokejimoData.Size = New System.Drawing.Size(99, 19)
        Me.lblApmokejimoData.TabIndex = 56
        Me.lblApmokejimoData.Text = "Apmokėjimo data"
        Me.lblApmokejimoData.Visible = False
        '
        'dateApmokejimoDataPicker
        '
        Me.dateApmokejimoDataPicker.Location = New System.Drawing.Point(210, 223)
        Me.dateApmokejimoDataPicker.Name = "dateApmokejimoDataPicker"
        Me.dateApmokejimoDataPicker.Size = New System.Drawing.Size(200, 20)
        Me.dateApmokejimoDataPicker.TabIndex = 55
        Me.dateApmokejimoDataPicker.Visible = False
        '
        'lblFakturosID
        '
        Me.lblFakturosID.AutoSize = True
        Me.lblFakturosID.Location = New System.Drawing.Point(207, 17)
        Me.lblFakturosID.Name = "lblFakturosID"
        Me.lblFakturosID.Size = New System.Drawing.Size(83, 13)
        Me.lblFakturosID.TabIndex = 54
        Me.lblFakturosID.Text = "ID (Nematomas)"
        Me.lblFakturosID.Visible = False
        '
        'checkNepausdintiApmTermino
        '
        Me.checkNepausdintiApmTermino.Location = New System.Drawing.Point(324, 60)
        Me.checkNepausdintiApmTermino.Name = "checkNepausdintiApmTermino"
        Me.checkNepausdintiApmTermino.Size = New System.Drawing.Size(114, 39)
        Me.checkNepausdintiApmTermino.TabIndex = 6
        Me.checkNepausdintiApmTermino.Text = "Be apmokėjimo termino"
        Me.checkNepausdintiApmTermino.UseVisualStyleBackColor = True
        '
        'checkPvmSaskaita
        '
        Me.checkPvmSaskaita.AutoSize = True
        Me.checkPvmSaskaita.Location = New System.Drawing.Point(231, 120)
        Me.checkPvmSaskaita.Name = "checkPvmSaskaita"
        Me.checkPvmSaskaita.Size = New System.Drawing.Size(127, 17)
        Me.checkPvmSaskaita.TabIndex = 11
        Me.checkPvmSaskaita.Text = "PVM sąskaita faktūra"
        Me.checkPvmSaskaita.UseVisualStyleBackColor = True
        '
        'checkAtvirkstinisPVM
        '
        Me.checkAtvirkstinisPVM.AutoSize = True
        Me.checkAtvirkstinisPVM.Enabled = False
        Me.checkAtvirkstinisPVM.Location = New System.Drawing.Point(231, 146)
        Me.checkAtvirkstinisPVM.Name = "checkAtvirkstinisPVM"
        Me.checkAtvirkstinisPVM.Size = New System.Drawing.Size(102, 17)
        Me.checkAtvirkstinisPVM.TabIndex = 12
        Me.checkAtvirkstinisPVM.Text = "Atvirkštinis PVM"
        Me.checkAtvirkstinisPVM.UseVisualStyleBackColor = True
        '
        'checkIsankstine
        '
        Me.checkIsankstine.AutoSize = True
        Me.checkIsankstine.Location = New System.Drawing.Point(324, 45)
        Me.checkIsankstine.Name = "checkIsankstine"
        Me.checkIsankstine.Size = New System.Drawing.Size(116, 17)
        Me.checkIsankstine.TabIndex = 5
        Me.checkIsankstine.Text = "Išankstinė saskaita"
        Me.checkIsankstine.UseVisualStyleBackColor = True
        '
        'checkApmoketa
        '
        Me.checkApmoketa.AutoSize = True
        Me.checkApmoketa.Location = New System.Drawing.Point(9, 224)
        Me.checkApmoketa.Name = "checkApmoketa"
        Me.checkApmoketa.Size = New System.Drawing.Size(74, 17)
        Me.checkApmoketa.TabIndex = 48
        Me.checkApmoketa.Text = "Apmokėta"
        Me.checkApmoketa.UseVisualStyleBackColor = True
        '
        'checkKreditine
        '
        Me.checkKreditine.Location = New System.Drawing.Point(324, 24)
        Me.checkKreditine.Name = "checkKreditine"
        Me.checkKreditine.Size = New System.Drawing.Size(84, 17)
        Me.checkKreditine.TabIndex = 4
        Me.checkKreditine.Text = "Kreditinė"
        Me.checkKreditine.UseVisualStyleBackColor = True
        '
        'cmbNuolaida
        '
        Me.cmbNuolaida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNuolaida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNuolaida.FormattingEnabled = True
        Me.cmbNuolaida.Items.AddRange(New Object() {"Be nuolaidos", "Nuolaida eilutei", "Nuolaida faktūrai"})
        Me.cmbNuolaida.Location = New System.Drawing.Point(99, 170)
        Me.cmbNuolaida.Name = "cmbNuolaida"
        Me.cmbNuolaida.Size = New System.Drawing.Size(126, 21)
        Me.cmbNuolaida.TabIndex = 13
        '
        'txtValiuta
        '
        Me.txtValiuta.Location = New System.Drawing.Point(99, 118)
        Me.txtValiuta.Name = "txtValiuta"
        Me.txtValiuta.Size = New System.Drawing.Size(100, 20)
        Me.txtValiuta.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Apmokėti iki"
        '
        'dateFakturos
        '
        Me.dateFakturos.Location = New System.Drawing.Point(99, 66)
        Me.dateFakturos.Name = "dateFakturos"
        Me.dateFakturos.Size = New System.Drawing.Size(200, 20)
        Me.dateFakturos.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Faktūros data"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Faktūros serija"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Faktūros numeris"
        '
        'dateApmokejimo
        '
        Me.dateApmokejimo.Location = New System.Drawing.Point(99, 92)
        Me.dateApmokejimo.Name = "dateApmokejimo"
        Me.dateApmokejimo.Size = New System.Drawing.Size(200, 20)
        Me.dateApmokejimo.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Valiuta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Nuolaida"
        '
        'checkProcentineNuolaida
        '
        Me.checkProcentineNuolaida.AutoSize = True
        Me.checkProcentineNuolaida.Location = New System.Drawing.Point(231, 171)
        Me.checkProcentineNuolaida.Name = "checkProcentineNuolaida"
        Me.checkProcentineNuolaida.Size = New System.Drawing.Size(120, 17)
        Me.checkProcentineNuolaida.TabIndex = 14
        Me.checkProcentineNuolaida.Text = "Procentinė nuolaida"
        Me.checkProcentineNuolaida.UseVisualStyleBackColor = True
        '
        'lblPVMProcentas
        '
        Me.lblPVMProcentas.AutoSize = True
        Me.lblPVMProcentas.Location = New System.Drawing.Point(6, 147)
        Me.lblPVMProcentas.Name = "lblPVMProcentas"
        Me.lblPVMProcentas.Size = New System.Drawing.Size(80, 13)
        Me.lblPVMProcentas.TabIndex = 37
        Me.lblPVMProcentas.Text = "PVM procentas"
        '
        'lblNuolaidosDydis
        '
        Me.lblNuolaidosDydis.AutoSize = True
        Me.lblNuolaidosDydis.Location = New System.Drawing.Point(6, 199)
        Me.lblNuolaidosDydis.Name = "lblNuolaidosDydis"
        Me.lblNuolaidosDydis.Size = New System.Drawing.Size(81, 13)
        Me.lblNuolaidosDydis.TabIndex = 36
        Me.lblNuolaidosDydis.Text = "Nuolaidos dydis"
        Me.lblNuolaidosDydis.Visible = False
        '
        'txtNuolaidosDydis
        '
        Me.txtNuolaidosDydis.Location = New System.Drawing.Point(99, 197)
        Me.txtNuolaidosDydis.Name = "txtNuolaidosDydis"
        Me.txtNuolaidosDydis.Size = New System.Drawing.Size(126, 20)
        Me.txtNuolaidosDydis.TabIndex = 15
        Me.txtNuolaidosDydis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNuolaidosDydis.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CheckIssaugotiPirkejaIDb)
        Me.GroupBox1.Controls.Add(Me.CheckSpausdintiPirmaGavejoBanka)
        Me.GroupBox1.Controls.Add(Me.LblGavejoBankas)
        Me.GroupBox1.Controls.Add(Me.lblID)
        Me.GroupBox1.Controls.Add(Me.txtGPareigos)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.checkGavejasFizinis)
        Me.GroupBox1.Controls.Add(Me.lblImonesKodas)
        Me.GroupBox1.Controls.Add(Me.txtGTelefonas)
        Me.GroupBox1.Controls.Add(Me.txtGKodas)
        Me.GroupBox1.Controls.Add(Me.txtGGavo)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.btnPasirinktiGaveja)
        Me.GroupBox1.Controls.Add(Me.txtGAdresas)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtGElpastas)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtGPvm)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtGPavadinimas)
        Me.GroupBox1.Controls.Add(Me.lblPavadinimas)
        Me.GroupBox1.Location = New System.Drawing.Point(464, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 294)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pirkėjo duomenys"
        '
        'CheckIssaugotiPirkejaIDb
        '
        Me.CheckIssaugotiPirkejaIDb.AutoSize = True
        Me.CheckIssaugotiPirkejaIDb.Location = New System.Drawing.Point(111, 16)
        Me.CheckIssaugotiPirkejaIDb.Name = "CheckIssaugotiPirkejaIDb"
        Me.CheckIssaugotiPirkejaIDb.Size = New System.Drawing.Size(165, 17)
        Me.CheckIssaugotiPirkejaIDb.TabIndex = 70
        Me.CheckIssaugotiPirkejaIDb.Text = "Įrašyti pirkėją į duomenų bazę"
        Me.CheckIssaugotiPirkejaIDb.UseVisualStyleBackColor = True
        '
        'CheckSpausdintiPirmaGavejoBanka
        '
        Me.CheckSpausdintiPirmaGavejoBanka.AutoSize = True
        Me.CheckSpausdintiPirmaGavejoBanka.Checked = True
        Me.CheckSpausdintiPirmaGavejoBanka.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckSpausdintiPirmaGavejoBanka.Location = New System.Drawing.Point(101, 252)
        Me.CheckSpausdintiPirmaGavejoBanka.Name = "CheckSpausdintiPirmaGavejoBanka"
        Me.CheckSpausdintiPirmaGavejoBanka.Size = New System.Drawing.Size(117, 17)
        Me.CheckSpausdintiPirmaGavejoBanka.TabIndex = 30
        Me.CheckSpausdintiPirmaGavejoBanka.Text = "Spausdinti tik pirmą"
        Me.CheckSpausdintiPirmaGavejoBanka.UseVisualStyleBackColor = True
        '
        'LblGavejoBankas
        '
        Me.LblGavejoBankas.AutoSize = True
        Me.LblGavejoBankas.Location = New System.Drawing.Point(6, 252)
        Me.LblGavejoBankas.Name = "LblGavejoBankas"
        Me.LblGavejoBankas.Size = New System.Drawing.Size(79, 13)
        Me.LblGavejoBankas.TabIndex = 69
        Me.LblGavejoBankas.Text = "Gavėjo bankas"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(371, 122)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(63, 13)
        Me.lblID.TabIndex = 68
        Me.lblID.Text = "Nematomas"
        Me.lblID.Visible = False
        '
        'txtGPareigos
        '
        Me.txtGPareigos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGPareigos.Location = New System.Drawing.Point(101, 221)
        Me.txtGPareigos.Name = "txtGPareigos"
        Me.txtGPareigos.Size = New System.Drawing.Size(240, 20)
        Me.txtGPareigos.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Gavėjo pareigos"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "Telefonas"
        '
        'checkGavejasFizinis
        '
        Me.checkGavejasFizinis.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkGavejasFizinis.AutoCheck = False
        Me.checkGavejasFizinis.AutoSize = True
        Me.checkGavejasFizinis.Enabled = False
        Me.checkGavejasFizinis.Location = New System.Drawing.Point(357, 43)
        Me.checkGavejasFizinis.Name = "checkGavejasFizinis"
        Me.checkGavejasFizinis.Size = New System.Drawing.Size(88, 17)
        Me.checkGavejasFizinis.TabIndex = 22
        Me.checkGavejasFizinis.Text = "Fizinis asmuo"
        Me.checkGavejasFizinis.UseVisualStyleBackColor = True
        '
        'lblImonesKodas
        '
        Me.lblImonesKodas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImonesKodas.AutoSize = True
        Me.lblImonesKodas.Location = New System.Drawing.Point(6, 72)
        Me.lblImonesKodas.Name = "lblImonesKodas"
        Me.lblImonesKodas.Size = New System.Drawing.Size(73, 13)
        Me.lblImonesKodas.TabIndex = 60
        Me.lblImonesKodas.Text = "Įmonės kodas"
        '
        'txtGTelefonas
        '
        Me.txtGTelefonas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGTelefonas.Location = New System.Drawing.Point(101, 146)
        Me.txtGTelefonas.Name = "txtGTelefonas"
        Me.txtGTelefonas.Size = New System.Drawing.Size(240, 20)
        Me.txtGTelefonas.TabIndex = 26
        '
        'txtGKodas
        '
        Me.txtGKodas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGKodas.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGKodas.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGKodas.Location = New System.Drawing.Point(101, 68)
        Me.txtGKodas.Name = "txtGKodas"
        Me.txtGKodas.Size = New System.Drawing.Size(240, 20)
        Me.txtGKodas.TabIndex = 23
        '
        'txtGGavo
        '
        Me.txtGGavo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGGavo.Location = New System.Drawing.Point(101, 196)
        Me.txtGGavo.Name = "txtGGavo"
        Me.txtGGavo.Size = New System.Drawing.Size(240, 20)
        Me.txtGGavo.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 122)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 61
        Me.Label15.Text = "Adresas"
        '
        'btnPasirinktiGaveja
        '
        Me.btnPasirinktiGaveja.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnPasirinktiGaveja.Location = New System.Drawing.Point(9, 14)
        Me.btnPasirinktiGaveja.Name = "btnPasirinktiGaveja"
        Me.btnPasirinktiGaveja.Size = New System.Drawing.Size(96, 23)
        Me.btnPasirinktiGaveja.TabIndex = 44
        Me.btnPasirinktiGaveja.Text = "&Pasirinkti pirkėją"
        Me.btnPasirinktiGaveja.UseVisualStyleBackColor = True
        '
        'txtGAdresas
        '
        Me.txtGAdresas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGAdresas.Location = New System.Drawing.Point(101, 118)
        Me.txtGAdresas.Name = "txtGAdresas"
        Me.txtGAdresas.Size = New System.Drawing.Size(240, 20)
        Me.txtGAdresas.TabIndex = 25
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 64
        Me.Label22.Text = "Sąskaitą gavo"
        '
        'txtGElpastas
        '
        Me.txtGElpastas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGElpastas.Location = New System.Drawing.Point(101, 171)
        Me.txtGElpastas.Name = "txtGElpastas"
        Me.txtGElpastas.Size = New System.Drawing.Size(240, 20)
        Me.txtGElpastas.TabIndex = 27
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 13)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "PVM kodas"
        '
        'txtGPvm
        '
        Me.txtGPvm.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGPvm.Location = New System.Drawing.Point(101, 93)
        Me.txtGPvm.Name = "txtGPvm"
        Me.txtGPvm.Size = New System.Drawing.Size(240, 20)
        Me.txtGPvm.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "El. paštas"
        '
        'txtGPavadinimas
        '
        Me.txtGPavadinimas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGPavadinimas.Location = New System.Drawing.Point(101, 43)
        Me.txtGPavadinimas.Name = "txtGPavadinimas"
        Me.txtGPavadinimas.Size = New System.Drawing.Size(240, 20)
        Me.txtGPavadinimas.TabIndex = 21
        '
        'lblPavadinimas
        '
        Me.lblPavadinimas.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPavadinimas.AutoSize = True
        Me.lblPavadinimas.Location = New System.Drawing.Point(6, 47)
        Me.lblPavadinimas.Name = "lblPavadinimas"
        Me.lblPavadinimas.Size = New System.Drawing.Size(67, 13)
        Me.lblPavadinimas.TabIndex = 50
        Me.lblPavadinimas.Text = "Pavadinimas"
        '
        'btnIsvalyti
        '
        Me.btnIsvalyti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnIsvalyti.Location = New System.Drawing.Point(6, 544)
        Me.btnIsvalyti.Name = "btnIsvalyti"
        Me.btnIsvalyti.Size = New System.Drawing.Size(75, 23)
        Me.btnIsvalyti.TabIndex = 41
        Me.btnIsvalyti.Text = "Iš&valyti"
        Me.btnIsvalyti.UseVisualStyleBackColor = True
        '
        'btnIrasytiFaktura
        '
        Me.btnIrasytiFaktura.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIrasytiFaktura.Location = New System.Drawing.Point(819, 541)
        Me.btnIrasytiFaktura.Name = "btnIrasytiFaktura"
        Me.btnIrasytiFaktura.Size = New System.Drawing.Size(98, 23)
        Me.btnIrasytiFaktura.TabIndex = 31
        Me.btnIrasytiFaktura.Text = "Įr&ašyti"
        Me.btnIrasytiFaktura.UseVisualStyleBackColor = True
        '
        'TabBankai
        '
        Me.TabBankai.Controls.Add(Me.BtnAtsauktiBankuPasirinkima)
        Me.TabBankai.Controls.Add(Me.BtnPasirinktiBankus)
        Me.TabBankai.Controls.Add(Me.datagridBankuPasirinkimas)
        Me.TabBankai.Location = New System.Drawing.Point(4, 22)
        Me.TabBankai.Name = "TabBankai"
        Me.TabBankai.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBankai.Size = New System.Drawing.Size(925, 572)
        Me.TabBankai.TabIndex = 2
        Me.TabBankai.Text = "Pasirinkti bankus"
        Me.TabBankai.UseVisualStyleBackColor = True
        '
        'BtnAtsauktiBankuPasirinkima
        '
        Me.BtnAtsauktiBankuPasirinkima.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAtsauktiBankuPasirinkima.Location = New System.Drawing.Point(844, 536)
        Me.BtnAtsauktiBankuPasirinkima.Name = "BtnAtsauktiBankuPasirinkima"
        Me.BtnAtsauktiBankuPasirinkima.Size = New System.Drawing.Size(75, 23)
        Me.BtnAtsauktiBankuPasirinkima.TabIndex = 58
        Me.BtnAtsauktiBankuPasirinkima.Text = "&Atšaukti"
        Me.BtnAtsauktiBankuPasirinkima.UseVisualStyleBackColor = True
        '
        'BtnPasirinktiBankus
        '
        Me.BtnPasirinktiBankus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPasirinktiBankus.Location = New System.Drawing.Point(751, 536)
        Me.BtnPasirinktiBankus.Name = "BtnPasirinktiBankus"
        Me.BtnPasirinktiBankus.Size = New System.Drawing.Size(75, 23)
        Me.BtnPasirinktiBankus.TabIndex = 57
        Me.BtnPasirinktiBankus.Text = "&Pasirinkti"
        Me.BtnPasirinktiBankus.UseVisualStyleBackColor = True
        '
        'datagridBankuPasirinkimas
        '
        Me.datagridBankuPasirinkimas.AllowUserToAddRows = False
        Me.datagridBankuPasirinkimas.AllowUserToDeleteRows = False
        Me.datagridBankuPasirinkimas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagridBankuPasirinkimas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.datagridBankuPasirinkimas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridBankuPasirinkimas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colSpausdinti, Me.colPagrindine, Me.colBankoPavadinimas, Me.colSaskaita, Me.colKodas, Me.colSwift, Me.colLei, Me.colAdresas})
        Me.datagridBankuPasirinkimas.Location = New System.Drawing.Point(6, 25)
        Me.datagridBankuPasirinkimas.Name = "datagridBankuPasirinkimas"
        Me.datagridBankuPasirinkimas.Size = New System.Drawing.Size(913, 473)
        Me.datagridBankuPasirinkimas.TabIndex = 56
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.Name = "colId"
        Me.colId.Visible = False
        '
        'colSpausdinti
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.NullValue = "False"
        Me.colSpausdinti.DefaultCellStyle = DataGridViewCellStyle26
        Me.colSpausdinti.FalseValue = "0"
        Me.colSpausdinti.HeaderText = "Spausdinti"
        Me.colSpausdinti.Name = "colSpausdinti"
        Me.colSpausdinti.TrueValue = "1"
        Me.colSpausdinti.Width = 80
        '
        'colPagrindine
        '
        Me.colPagrindine.HeaderText = "Pagrindinė sąskaita"
        Me.colPagrindine.Name = "colPagrindine"
        Me.colPagrindine.ReadOnly = True
        Me.colPagrindine.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPagrindine.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colBankoPavadinimas
        '
        Me.colBankoPavadinimas.HeaderText = "Banko pavadinimas"
        Me.colBankoPavadinimas.Name = "colBankoPavadinimas"
        Me.colBankoPavadinimas.ReadOnly = True
        Me.colBankoPavadinimas.Width = 150
        '
        'colSaskaita
        '
        Me.colSaskaita.HeaderText = "Sąskaitos nr. (IBAN)"
        Me.colSaskaita.Name = "colSaskaita"
        Me.colSaskaita.ReadOnly = True
        Me.colSaskaita.Width = 170
        '
        'colKodas
        '
        Me.colKodas.HeaderText = "Banko kodas"
        Me.colKodas.Name = "colKodas"
        Me.colKodas.ReadOnly = True
        '
        'colSwift
        '
        Me.colSwift.HeaderText = "SWIFT kodas"
        Me.colSwift.Name = "colSwift"
        Me.colSwift.ReadOnly = True
        '
        'colLei
        '
        Me.colLei.HeaderText = "LEI kodas"
        Me.colLei.Name = "colLei"
        Me.colLei.ReadOnly = True
        Me.colLei.Width = 95
        '
        'colAdresas
        '
        Me.colAdresas.HeaderText = "Banko adresas"
        Me.colAdresas.Name = "colAdresas"
        Me.colAdresas.ReadOnly = True
        Me.colAdresas.Width = 160
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'perziurosKontekstinisMeniu
        '
        Me.perziurosKontekstinisMeniu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PeržiūrėtiToolStripMenuItem, Me.GeneruotiPDFToolStripMenuItem, Me.GeneruotiPDFAnglųKToolStripMenuItem, Me.GeneruotiPDFLietuviųanglųKToolStripMenuItem, Me.ArchyvuotiToolStripMenuItem, Me.SiųstiElPaštuToolStripMenuItem})
        Me.perziurosKontekstinisMeniu.Name = "perziurosKontekstinisMeniu"
        Me.perziurosKontekstinisMeniu.Size = New System.Drawing.Size(240, 136)
        '
        'PeržiūrėtiToolStripMenuItem
        '
        Me.PeržiūrėtiToolStripMenuItem.Name = "PeržiūrėtiToolStripMenuItem"
        Me.PeržiūrėtiToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.PeržiūrėtiToolStripMenuItem.Text = "Peržiūrėti"
        '
        'GeneruotiPDFToolStripMenuItem
        '
        Me.GeneruotiPDFToolStripMenuItem.Name = "GeneruotiPDFToolStripMenuItem"
        Me.GeneruotiPDFToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.GeneruotiPDFToolStripMenuItem.Text = "Generuoti PDF lietuvių k."
        '
        'GeneruotiPDFAnglųKToolStripMenuItem
        '
        Me.GeneruotiPDFAnglųKToolStripMenuItem.Name = "GeneruotiPDFAnglųKToolStripMenuItem"
        Me.GeneruotiPDFAnglųKToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.GeneruotiPDFAnglųKToolStripMenuItem.Text = "Generuoti PDF anglų k."
        '
        'GeneruotiPDFLietuviųanglųKToolStripMenuItem
        '
        Me.GeneruotiPDFLietuviųanglųKToolStripMenuItem.Name = "GeneruotiPDFLietuviųanglųKToolStripMenuItem"
        Me.GeneruotiPDFLietuviųanglųKToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.GeneruotiPDFLietuviųanglųKToolStripMenuItem.Text = "Generuoti PDF lietuvių/anglų k."
        '
        'ArchyvuotiToolStripMenuItem
        '
        Me.ArchyvuotiToolStripMenuItem.Name = "ArchyvuotiToolStripMenuItem"
        Me.ArchyvuotiToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ArchyvuotiToolStripMenuItem.Text = "Archyvuoti"
        '
        'SiųstiElPaštuToolStripMenuItem
        '
        Me.SiųstiElPaštuToolStripMenuItem.Name = "SiųstiElPaštuToolStripMenuItem"
        Me.SiųstiElPaštuToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.SiųstiElPaštuToolStripMenuItem.Text = "Siųsti el. paštu"
        '
        'kurtiKontekstinisMeniu
        '
        Me.kurtiKontekstinisMeniu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NaujaToolStripMenuItem, Me.PagalPažymėtąToolStripMenuItem})
        Me.kurtiKontekstinisMeniu.Name = "kurtiKontekstinisMeniu"
        Me.kurtiKontekstinisMeniu.Size = New System.Drawing.Size(158, 48)
        '
        'NaujaToolStripMenuItem
        '
        Me.NaujaToolStripMenuItem.Name = "NaujaToolStripMenuItem"
        Me.NaujaToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.NaujaToolStripMenuItem.Text = "Nauja"
        '
        'PagalPažymėtąToolStripMenuItem
        '
        Me.PagalPažymėtąToolStripMenuItem.Name = "PagalPažymėtąToolStripMenuItem"
        Me.PagalPažymėtąToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.PagalPažymėtąToolStripMenuItem.Text = "Pagal pažymėtą"
        '
        'Fakturos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(957, 615)
        Me.Controls.Add(Me.tabcontrolFakturos)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Fakturos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faktūros"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabcontrolFakturos.ResumeLayout(False)
        Me.tabSarasas.ResumeLayout(False)
        Me.tabSarasas.PerformLayout()
        Me.tabNaujas.ResumeLayout(False)
        Me.tabNaujas.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxBankai.ResumeLayout(False)
        Me.GroupBoxBankai.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabBankai.ResumeLayout(False)
        CType(Me.datagridBankuPasirinkimas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.perziurosKontekstinisMeniu.ResumeLayout(False)
        Me.kurtiKontekstinisMeniu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabSarasas As System.Windows.Forms.TabPage
    Friend WithEvents tabNaujas As System.Windows.Forms.TabPage
    Friend WithEvents btnNauja As System.Windows.Forms.Button
    Friend WithEvents btnIstrinti As System.Windows.Forms.Button
    Friend WithEvents btnRedaguoti As System.Windows.Forms.Button
    Friend WithEvents btnPerziureti As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dateFakturos As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dateApmokejimo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents checkProcentineNuolaida As System.Windows.Forms.CheckBox
    Friend WithEvents lblNuolaidosDydis As System.Windows.Forms.Label
    Friend WithEvents txtNuolaidosDydis As System.Windows.Forms.TextBox
    Friend WithEvents lblPVMProcentas As System.Windows.Forms.Label
    Friend WithEvents btnIsvalyti As System.Windows.Forms.Button
    Friend WithEvents btnIrasytiFaktura As System.Windows.Forms.Button
    Friend WithEvents btnPasirinktiGaveja As System.Windows.Forms.Button
    Friend WithEvents txtGElpastas As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGPvm As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtGPavadinimas As System.Windows.Forms.TextBox
    Friend WithEvents lblPavadinimas As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblImonesKodas As System.Windows.Forms.Label
    Friend WithEvents txtGTelefonas As System.Windows.Forms.TextBox
    Friend WithEvents txtGKodas As System.Windows.Forms.TextBox
    Friend WithEvents txtGGavo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtGAdresas As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents checkGavejasFizinis As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtValiuta As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtGPareigos As System.Windows.Forms.TextBox
    Friend WithEvents cmbNuolaida As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents txtPastabos As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents checkKreditine As System.Windows.Forms.CheckBox
    Friend WithEvents txtVisoSuma As System.Windows.Forms.TextBox
    Friend WithEvents lblViso As System.Windows.Forms.Label
    Friend WithEvents txtPVMSuma As System.Windows.Forms.TextBox
    Friend WithEvents lblPVM As System.Windows.Forms.Label
    Friend WithEvents txtSuma As System.Windows.Forms.TextBox
    Friend WithEvents lblSuma As System.Windows.Forms.Label
    Friend WithEvents checkApmoketa As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents colPavadinimas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMatVnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKaina As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKiekis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSuma As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents tabcontrolFakturos As System.Windows.Forms.TabControl
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents cmbTikslumas As ComboBox
    Friend WithEvents perziurosKontekstinisMeniu As ContextMenuStrip
    Friend WithEvents PeržiūrėtiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GeneruotiPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents kurtiKontekstinisMeniu As ContextMenuStrip
    Friend WithEvents NaujaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PagalPažymėtąToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents checkIsankstine As CheckBox
    Friend WithEvents checkAtvirkstinisPVM As CheckBox
    Friend WithEvents checkPvmSaskaita As CheckBox
    Friend WithEvents lblID As Label
    Friend WithEvents checkNepausdintiApmTermino As CheckBox
    Friend WithEvents txtFakturosPaieska As TextBox
    Friend WithEvents lblPaieska As Label
    Friend WithEvents lblFakturosID As Label
    Friend WithEvents GeneruotiPDFAnglųKToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GeneruotiPDFLietuviųanglųKToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents checkRodytiIsankstines As CheckBox
    Friend WithEvents checkRodytiTikNeapmoketas As CheckBox
    Friend WithEvents checkRodytiTikApmoketas As CheckBox
    Friend WithEvents lblApmokejimoData As Label
    Friend WithEvents dateApmokejimoDataPicker As DateTimePicker
    Friend WithEvents checkAutoNr As CheckBox
    Friend WithEvents cmbFakturosSerija As ComboBox
    Friend WithEvents txtFakturosNumeris As TextBox
    Friend WithEvents TabBankai As TabPage
    Friend WithEvents CheckSpausdintiPirmaGavejoBanka As CheckBox
    Friend WithEvents LblGavejoBankas As Label
    Friend WithEvents BtnPasirinktiGavejoBankus As Button
    Friend WithEvents datagridBankuPasirinkimas As DataGridView
    Friend WithEvents CmbPvmPasirinkimas As ComboBox
    Friend WithEvents CheckSpausdGlobal As CheckBox
    Friend WithEvents CheckSpausdintiTikPagrindine As CheckBox
    Friend WithEvents BtnAtsauktiBankuPasirinkima As Button
    Friend WithEvents BtnPasirinktiBankus As Button
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colSpausdinti As DataGridViewCheckBoxColumn
    Friend WithEvents colPagrindine As DataGridViewCheckBoxColumn
    Friend WithEvents colBankoPavadinimas As DataGridViewTextBoxColumn
    Friend WithEvents colSaskaita As DataGridViewTextBoxColumn
    Friend WithEvents colKodas As DataGridViewTextBoxColumn
    Friend WithEvents colSwift As DataGridViewTextBoxColumn
    Friend WithEvents colLei As DataGridViewTextBoxColumn
    Friend WithEvents colAdresas As DataGridViewTextBoxColumn
    Friend WithEvents GroupBoxBankai As GroupBox
    Friend WithEvents CheckPasirinktiBankai As CheckBox
    Friend WithEvents CmbPvmIds As ComboBox
End Class
