<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nustatymai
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Nustatymai))
        Me.pasirinktiKatalogaFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.pasirinktiLogotipaDialog = New System.Windows.Forms.OpenFileDialog()
        Me.pasirinktiDbDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.WoocommerceGroupBox = New System.Windows.Forms.GroupBox()
        Me.TxtRestAPIUrl = New System.Windows.Forms.TextBox()
        Me.LblRestAPIUrl = New System.Windows.Forms.Label()
        Me.TxtVartotojoSlapt = New System.Windows.Forms.TextBox()
        Me.TxtVartotojoRaktas = New System.Windows.Forms.TextBox()
        Me.LblVartotojoSlapt = New System.Windows.Forms.Label()
        Me.LblVartotojoRaktas = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtAtvirkstinioPVMPastaba = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnIssaugotiKiti = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtIsankstinesSaskPavadinimas = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbKodasEn = New System.Windows.Forms.ComboBox()
        Me.datagridBankaiN = New System.Windows.Forms.DataGridView()
        Me.colSpausdinti = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPagrindine = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBankoPavadinimas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaskaita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKodas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSwift = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdresas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblID = New System.Windows.Forms.Label()
        Me.btnIssaugotiRekvizitus = New System.Windows.Forms.Button()
        Me.cmbKodas = New System.Windows.Forms.ComboBox()
        Me.txtKodas = New System.Windows.Forms.TextBox()
        Me.cmbKaipVadinti = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.checkArFizinis = New System.Windows.Forms.CheckBox()
        Me.txtPasirasanciojoPareigos = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPasirasantysis = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtElPastas = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTelefonas = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAdresas = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPvmKodas = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPavadinimas = New System.Windows.Forms.TextBox()
        Me.lblPavadinimas = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.checkOriginalusLogo = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.numUpDownLogoAukstis = New System.Windows.Forms.NumericUpDown()
        Me.numUpDownLogoPlotis = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbLogoLygiavimas = New System.Windows.Forms.ComboBox()
        Me.btnPasirinktiLogotipa = New System.Windows.Forms.Button()
        Me.txtLogotipoKelias = New System.Windows.Forms.TextBox()
        Me.btnPasalintiLogotipa = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmbPvmIds = New System.Windows.Forms.ComboBox()
        Me.CmbNumatytasPvm = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSriftoDydis = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btniSAFFailoKelias = New System.Windows.Forms.Button()
        Me.txtiSAFFailoKelias = New System.Windows.Forms.TextBox()
        Me.checkFakturosPavBold = New System.Windows.Forms.CheckBox()
        Me.checkVisadaSpausdintiSaskGavo = New System.Windows.Forms.CheckBox()
        Me.checkRekvizitaiVienojeEiluteje = New System.Windows.Forms.CheckBox()
        Me.cmbTikslumas = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnDuomenuBazesFailas = New System.Windows.Forms.Button()
        Me.txtFakturuSaugojimoKelias = New System.Windows.Forms.TextBox()
        Me.btn_PasirinktiFakturuSaugojimoKelia = New System.Windows.Forms.Button()
        Me.txtDuomenuBazesFailas = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lst_keistiKalba = New System.Windows.Forms.ListBox()
        Me.btn_Issaugoti = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckNespausdintiBankoKodo = New System.Windows.Forms.CheckBox()
        Me.TabPage3.SuspendLayout()
        Me.WoocommerceGroupBox.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.datagridBankaiN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numUpDownLogoAukstis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDownLogoPlotis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pasirinktiLogotipaDialog
        '
        Me.pasirinktiLogotipaDialog.FileName = "OpenFileDialog1"
        '
        'pasirinktiDbDialog
        '
        Me.pasirinktiDbDialog.CheckFileExists = False
        Me.pasirinktiDbDialog.FileName = "OpenFileDialog1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.WoocommerceGroupBox)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.btnIssaugotiKiti)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(714, 470)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Kiti"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'WoocommerceGroupBox
        '
        Me.WoocommerceGroupBox.Controls.Add(Me.TxtRestAPIUrl)
        Me.WoocommerceGroupBox.Controls.Add(Me.LblRestAPIUrl)
        Me.WoocommerceGroupBox.Controls.Add(Me.TxtVartotojoSlapt)
        Me.WoocommerceGroupBox.Controls.Add(Me.TxtVartotojoRaktas)
        Me.WoocommerceGroupBox.Controls.Add(Me.LblVartotojoSlapt)
        Me.WoocommerceGroupBox.Controls.Add(Me.LblVartotojoRaktas)
        Me.WoocommerceGroupBox.Location = New System.Drawing.Point(8, 181)
        Me.WoocommerceGroupBox.Name = "WoocommerceGroupBox"
        Me.WoocommerceGroupBox.Size = New System.Drawing.Size(659, 137)
        Me.WoocommerceGroupBox.TabIndex = 3
        Me.WoocommerceGroupBox.TabStop = False
        Me.WoocommerceGroupBox.Text = "Woocommerce integracija"
        '
        'TxtRestAPIUrl
        '
        Me.TxtRestAPIUrl.Location = New System.Drawing.Point(147, 26)
        Me.TxtRestAPIUrl.Name = "TxtRestAPIUrl"
        Me.TxtRestAPIUrl.Size = New System.Drawing.Size(299, 20)
        Me.TxtRestAPIUrl.TabIndex = 5
        '
        'LblRestAPIUrl
        '
        Me.LblRestAPIUrl.AutoSize = True
        Me.LblRestAPIUrl.Location = New System.Drawing.Point(6, 29)
        Me.LblRestAPIUrl.Name = "LblRestAPIUrl"
        Me.LblRestAPIUrl.Size = New System.Drawing.Size(72, 13)
        Me.LblRestAPIUrl.TabIndex = 4
        Me.LblRestAPIUrl.Text = "REST API Url"
        '
        'TxtVartotojoSlapt
        '
        Me.TxtVartotojoSlapt.Location = New System.Drawing.Point(147, 86)
        Me.TxtVartotojoSlapt.Name = "TxtVartotojoSlapt"
        Me.TxtVartotojoSlapt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtVartotojoSlapt.Size = New System.Drawing.Size(299, 20)
        Me.TxtVartotojoSlapt.TabIndex = 3
        '
        'TxtVartotojoRaktas
        '
        Me.TxtVartotojoRaktas.Location = New System.Drawing.Point(147, 56)
        Me.TxtVartotojoRaktas.Name = "TxtVartotojoRaktas"
        Me.TxtVartotojoRaktas.Size = New System.Drawing.Size(299, 20)
        Me.TxtVartotojoRaktas.TabIndex = 2
        '
        'LblVartotojoSlapt
        '
        Me.LblVartotojoSlapt.AutoSize = True
        Me.LblVartotojoSlapt.Location = New System.Drawing.Point(6, 89)
        Me.LblVartotojoSlapt.Name = "LblVartotojoSlapt"
        Me.LblVartotojoSlapt.Size = New System.Drawing.Size(124, 13)
        Me.LblVartotojoSlapt.TabIndex = 1
        Me.LblVartotojoSlapt.Text = "Vartotojo slaptasis kodas"
        '
        'LblVartotojoRaktas
        '
        Me.LblVartotojoRaktas.AutoSize = True
        Me.LblVartotojoRaktas.Location = New System.Drawing.Point(6, 59)
        Me.LblVartotojoRaktas.Name = "LblVartotojoRaktas"
        Me.LblVartotojoRaktas.Size = New System.Drawing.Size(81, 13)
        Me.LblVartotojoRaktas.TabIndex = 0
        Me.LblVartotojoRaktas.Text = "Vartotojo raktas"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtAtvirkstinioPVMPastaba)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(659, 95)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Atvirkštinis PVM"
        '
        'txtAtvirkstinioPVMPastaba
        '
        Me.txtAtvirkstinioPVMPastaba.Location = New System.Drawing.Point(89, 16)
        Me.txtAtvirkstinioPVMPastaba.Multiline = True
        Me.txtAtvirkstinioPVMPastaba.Name = "txtAtvirkstinioPVMPastaba"
        Me.txtAtvirkstinioPVMPastaba.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAtvirkstinioPVMPastaba.Size = New System.Drawing.Size(207, 67)
        Me.txtAtvirkstinioPVMPastaba.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Pridėti pastabą"
        '
        'btnIssaugotiKiti
        '
        Me.btnIssaugotiKiti.Location = New System.Drawing.Point(636, 441)
        Me.btnIssaugotiKiti.Name = "btnIssaugotiKiti"
        Me.btnIssaugotiKiti.Size = New System.Drawing.Size(75, 23)
        Me.btnIssaugotiKiti.TabIndex = 1
        Me.btnIssaugotiKiti.Text = "Išsaugoti"
        Me.btnIssaugotiKiti.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtIsankstinesSaskPavadinimas)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(659, 68)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Išankstinė sąskaita"
        '
        'txtIsankstinesSaskPavadinimas
        '
        Me.txtIsankstinesSaskPavadinimas.Location = New System.Drawing.Point(302, 13)
        Me.txtIsankstinesSaskPavadinimas.Name = "txtIsankstinesSaskPavadinimas"
        Me.txtIsankstinesSaskPavadinimas.Size = New System.Drawing.Size(351, 20)
        Me.txtIsankstinesSaskPavadinimas.TabIndex = 1
        Me.txtIsankstinesSaskPavadinimas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(290, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Generuojamajame PDF faile išankstinę sąskaitą vadinti kaip:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(714, 470)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Įmonės"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.CmbKodasEn)
        Me.GroupBox1.Controls.Add(Me.datagridBankaiN)
        Me.GroupBox1.Controls.Add(Me.lblID)
        Me.GroupBox1.Controls.Add(Me.btnIssaugotiRekvizitus)
        Me.GroupBox1.Controls.Add(Me.cmbKodas)
        Me.GroupBox1.Controls.Add(Me.txtKodas)
        Me.GroupBox1.Controls.Add(Me.cmbKaipVadinti)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.checkArFizinis)
        Me.GroupBox1.Controls.Add(Me.txtPasirasanciojoPareigos)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtPasirasantysis)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtElPastas)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtTelefonas)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtAdresas)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtPvmKodas)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtPavadinimas)
        Me.GroupBox1.Controls.Add(Me.lblPavadinimas)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(678, 442)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Įmonės rekvizitai"
        '
        'CmbKodasEn
        '
        Me.CmbKodasEn.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CmbKodasEn.FormattingEnabled = True
        Me.CmbKodasEn.Items.AddRange(New Object() {"ID", "Individual Activity Certificate", "Personal Code", "Identification number", "Business ID", "Business Certificate ID"})
        Me.CmbKodasEn.Location = New System.Drawing.Point(16, 76)
        Me.CmbKodasEn.Name = "CmbKodasEn"
        Me.CmbKodasEn.Size = New System.Drawing.Size(168, 21)
        Me.CmbKodasEn.TabIndex = 58
        '
        'datagridBankaiN
        '
        Me.datagridBankaiN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagridBankaiN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.datagridBankaiN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridBankaiN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSpausdinti, Me.colPagrindine, Me.colBankoPavadinimas, Me.colSaskaita, Me.colKodas, Me.colSwift, Me.colLei, Me.colAdresas})
        Me.datagridBankaiN.Location = New System.Drawing.Point(16, 208)
        Me.datagridBankaiN.Name = "datagridBankaiN"
        Me.datagridBankaiN.Size = New System.Drawing.Size(647, 189)
        Me.datagridBankaiN.TabIndex = 57
        '
        'colSpausdinti
        '
        Me.colSpausdinti.HeaderText = "Spausdinti"
        Me.colSpausdinti.Name = "colSpausdinti"
        Me.colSpausdinti.Width = 80
        '
        'colPagrindine
        '
        Me.colPagrindine.HeaderText = "Pagrindinė sąskaita"
        Me.colPagrindine.Name = "colPagrindine"
        '
        'colBankoPavadinimas
        '
        Me.colBankoPavadinimas.HeaderText = "Banko pavadinimas"
        Me.colBankoPavadinimas.Name = "colBankoPavadinimas"
        Me.colBankoPavadinimas.Width = 150
        '
        'colSaskaita
        '
        Me.colSaskaita.HeaderText = "Sąskaitos nr. (IBAN)"
        Me.colSaskaita.Name = "colSaskaita"
        Me.colSaskaita.Width = 170
        '
        'colKodas
        '
        Me.colKodas.HeaderText = "Banko kodas"
        Me.colKodas.Name = "colKodas"
        '
        'colSwift
        '
        Me.colSwift.HeaderText = "SWIFT kodas"
        Me.colSwift.Name = "colSwift"
        '
        'colLei
        '
        Me.colLei.HeaderText = "LEI kodas"
        Me.colLei.Name = "colLei"
        Me.colLei.Width = 95
        '
        'colAdresas
        '
        Me.colAdresas.HeaderText = "Banko adresas"
        Me.colAdresas.Name = "colAdresas"
        Me.colAdresas.Width = 160
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(13, 183)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(118, 13)
        Me.lblID.TabIndex = 26
        Me.lblID.Text = "Įmonės ID (nematomas)"
        Me.lblID.Visible = False
        '
        'btnIssaugotiRekvizitus
        '
        Me.btnIssaugotiRekvizitus.Location = New System.Drawing.Point(597, 413)
        Me.btnIssaugotiRekvizitus.Name = "btnIssaugotiRekvizitus"
        Me.btnIssaugotiRekvizitus.Size = New System.Drawing.Size(75, 23)
        Me.btnIssaugotiRekvizitus.TabIndex = 14
        Me.btnIssaugotiRekvizitus.Text = "Išsaugoti"
        Me.btnIssaugotiRekvizitus.UseVisualStyleBackColor = True
        '
        'cmbKodas
        '
        Me.cmbKodas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbKodas.FormattingEnabled = True
        Me.cmbKodas.Items.AddRange(New Object() {"Kodas", "Individualios veiklos pažyma", "Asmens kodas", "Identifikacinis numeris", "Įmonės kodas", "Verslo liudijimas"})
        Me.cmbKodas.Location = New System.Drawing.Point(16, 49)
        Me.cmbKodas.Name = "cmbKodas"
        Me.cmbKodas.Size = New System.Drawing.Size(168, 21)
        Me.cmbKodas.TabIndex = 24
        '
        'txtKodas
        '
        Me.txtKodas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtKodas.Location = New System.Drawing.Point(193, 60)
        Me.txtKodas.MaxLength = 50
        Me.txtKodas.Name = "txtKodas"
        Me.txtKodas.Size = New System.Drawing.Size(166, 20)
        Me.txtKodas.TabIndex = 23
        '
        'cmbKaipVadinti
        '
        Me.cmbKaipVadinti.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmbKaipVadinti.FormattingEnabled = True
        Me.cmbKaipVadinti.Items.AddRange(New Object() {"Pardavėjas", "Paslaugų tiekėjas"})
        Me.cmbKaipVadinti.Location = New System.Drawing.Point(497, 126)
        Me.cmbKaipVadinti.MaxLength = 40
        Me.cmbKaipVadinti.Name = "cmbKaipVadinti"
        Me.cmbKaipVadinti.Size = New System.Drawing.Size(166, 21)
        Me.cmbKaipVadinti.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(373, 126)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Įmonė yra"
        '
        'checkArFizinis
        '
        Me.checkArFizinis.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.checkArFizinis.AutoSize = True
        Me.checkArFizinis.Location = New System.Drawing.Point(99, 22)
        Me.checkArFizinis.Name = "checkArFizinis"
        Me.checkArFizinis.Size = New System.Drawing.Size(88, 17)
        Me.checkArFizinis.TabIndex = 0
        Me.checkArFizinis.Text = "Fizinis asmuo"
        Me.checkArFizinis.UseVisualStyleBackColor = True
        '
        'txtPasirasanciojoPareigos
        '
        Me.txtPasirasanciojoPareigos.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPasirasanciojoPareigos.Location = New System.Drawing.Point(497, 100)
        Me.txtPasirasanciojoPareigos.MaxLength = 30
        Me.txtPasirasanciojoPareigos.Name = "txtPasirasanciojoPareigos"
        Me.txtPasirasanciojoPareigos.Size = New System.Drawing.Size(166, 20)
        Me.txtPasirasanciojoPareigos.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(373, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Pasirašančiojo pareigos"
        '
        'txtPasirasantysis
        '
        Me.txtPasirasantysis.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPasirasantysis.Location = New System.Drawing.Point(497, 74)
        Me.txtPasirasantysis.MaxLength = 50
        Me.txtPasirasantysis.Name = "txtPasirasantysis"
        Me.txtPasirasantysis.Size = New System.Drawing.Size(166, 20)
        Me.txtPasirasantysis.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(373, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Pasirašantysis"
        '
        'txtElPastas
        '
        Me.txtElPastas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtElPastas.Location = New System.Drawing.Point(497, 48)
        Me.txtElPastas.MaxLength = 40
        Me.txtElPastas.Name = "txtElPastas"
        Me.txtElPastas.Size = New System.Drawing.Size(166, 20)
        Me.txtElPastas.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(373, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "El. paštas"
        '
        'txtTelefonas
        '
        Me.txtTelefonas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtTelefonas.Location = New System.Drawing.Point(497, 22)
        Me.txtTelefonas.MaxLength = 20
        Me.txtTelefonas.Name = "txtTelefonas"
        Me.txtTelefonas.Size = New System.Drawing.Size(166, 20)
        Me.txtTelefonas.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(373, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Telefono nr."
        '
        'txtAdresas
        '
        Me.txtAdresas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtAdresas.Location = New System.Drawing.Point(193, 150)
        Me.txtAdresas.MaxLength = 80
        Me.txtAdresas.Name = "txtAdresas"
        Me.txtAdresas.Size = New System.Drawing.Size(166, 20)
        Me.txtAdresas.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Adresas"
        '
        'txtPvmKodas
        '
        Me.txtPvmKodas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPvmKodas.Location = New System.Drawing.Point(193, 124)
        Me.txtPvmKodas.MaxLength = 30
        Me.txtPvmKodas.Name = "txtPvmKodas"
        Me.txtPvmKodas.Size = New System.Drawing.Size(166, 20)
        Me.txtPvmKodas.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "PVM kodas"
        '
        'txtPavadinimas
        '
        Me.txtPavadinimas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPavadinimas.Location = New System.Drawing.Point(193, 23)
        Me.txtPavadinimas.MaxLength = 50
        Me.txtPavadinimas.Name = "txtPavadinimas"
        Me.txtPavadinimas.Size = New System.Drawing.Size(166, 20)
        Me.txtPavadinimas.TabIndex = 3
        '
        'lblPavadinimas
        '
        Me.lblPavadinimas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPavadinimas.AutoSize = True
        Me.lblPavadinimas.Location = New System.Drawing.Point(16, 25)
        Me.lblPavadinimas.Name = "lblPavadinimas"
        Me.lblPavadinimas.Size = New System.Drawing.Size(67, 13)
        Me.lblPavadinimas.TabIndex = 1
        Me.lblPavadinimas.Text = "Pavadinimas"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.btn_Issaugoti)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(714, 470)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bendri"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.checkOriginalusLogo)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.numUpDownLogoAukstis)
        Me.GroupBox3.Controls.Add(Me.numUpDownLogoPlotis)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.cmbLogoLygiavimas)
        Me.GroupBox3.Controls.Add(Me.btnPasirinktiLogotipa)
        Me.GroupBox3.Controls.Add(Me.txtLogotipoKelias)
        Me.GroupBox3.Controls.Add(Me.btnPasalintiLogotipa)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 242)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(659, 163)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Logotipas"
        '
        'checkOriginalusLogo
        '
        Me.checkOriginalusLogo.AutoSize = True
        Me.checkOriginalusLogo.Location = New System.Drawing.Point(293, 113)
        Me.checkOriginalusLogo.Name = "checkOriginalusLogo"
        Me.checkOriginalusLogo.Size = New System.Drawing.Size(99, 17)
        Me.checkOriginalusLogo.TabIndex = 24
        Me.checkOriginalusLogo.Text = "Originalus dydis"
        Me.checkOriginalusLogo.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(94, 13)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Logotipo plotis (Pt)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Logotipo aukštis (Pt)"
        '
        'numUpDownLogoAukstis
        '
        Me.numUpDownLogoAukstis.Location = New System.Drawing.Point(140, 95)
        Me.numUpDownLogoAukstis.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.numUpDownLogoAukstis.Name = "numUpDownLogoAukstis"
        Me.numUpDownLogoAukstis.Size = New System.Drawing.Size(120, 20)
        Me.numUpDownLogoAukstis.TabIndex = 21
        '
        'numUpDownLogoPlotis
        '
        Me.numUpDownLogoPlotis.Location = New System.Drawing.Point(140, 130)
        Me.numUpDownLogoPlotis.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.numUpDownLogoPlotis.Name = "numUpDownLogoPlotis"
        Me.numUpDownLogoPlotis.Size = New System.Drawing.Size(120, 20)
        Me.numUpDownLogoPlotis.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Logotipo lygiavimas"
        '
        'cmbLogoLygiavimas
        '
        Me.cmbLogoLygiavimas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogoLygiavimas.FormattingEnabled = True
        Me.cmbLogoLygiavimas.Items.AddRange(New Object() {"Kairėje", "Centre", "Dešinėje", "Nelygiuoti"})
        Me.cmbLogoLygiavimas.Location = New System.Drawing.Point(153, 61)
        Me.cmbLogoLygiavimas.Name = "cmbLogoLygiavimas"
        Me.cmbLogoLygiavimas.Size = New System.Drawing.Size(121, 21)
        Me.cmbLogoLygiavimas.TabIndex = 17
        '
        'btnPasirinktiLogotipa
        '
        Me.btnPasirinktiLogotipa.Location = New System.Drawing.Point(16, 19)
        Me.btnPasirinktiLogotipa.Name = "btnPasirinktiLogotipa"
        Me.btnPasirinktiLogotipa.Size = New System.Drawing.Size(131, 23)
        Me.btnPasirinktiLogotipa.TabIndex = 11
        Me.btnPasirinktiLogotipa.Text = "Pasirinkti logotipą"
        Me.btnPasirinktiLogotipa.UseVisualStyleBackColor = True
        '
        'txtLogotipoKelias
        '
        Me.txtLogotipoKelias.Location = New System.Drawing.Point(153, 22)
        Me.txtLogotipoKelias.Name = "txtLogotipoKelias"
        Me.txtLogotipoKelias.ReadOnly = True
        Me.txtLogotipoKelias.Size = New System.Drawing.Size(402, 20)
        Me.txtLogotipoKelias.TabIndex = 12
        '
        'btnPasalintiLogotipa
        '
        Me.btnPasalintiLogotipa.Location = New System.Drawing.Point(561, 22)
        Me.btnPasalintiLogotipa.Name = "btnPasalintiLogotipa"
        Me.btnPasalintiLogotipa.Size = New System.Drawing.Size(60, 20)
        Me.btnPasalintiLogotipa.TabIndex = 16
        Me.btnPasalintiLogotipa.Text = "Pašalinti"
        Me.btnPasalintiLogotipa.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckNespausdintiBankoKodo)
        Me.GroupBox2.Controls.Add(Me.CmbPvmIds)
        Me.GroupBox2.Controls.Add(Me.CmbNumatytasPvm)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbSriftoDydis)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.btniSAFFailoKelias)
        Me.GroupBox2.Controls.Add(Me.txtiSAFFailoKelias)
        Me.GroupBox2.Controls.Add(Me.checkFakturosPavBold)
        Me.GroupBox2.Controls.Add(Me.checkVisadaSpausdintiSaskGavo)
        Me.GroupBox2.Controls.Add(Me.checkRekvizitaiVienojeEiluteje)
        Me.GroupBox2.Controls.Add(Me.cmbTikslumas)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnDuomenuBazesFailas)
        Me.GroupBox2.Controls.Add(Me.txtFakturuSaugojimoKelias)
        Me.GroupBox2.Controls.Add(Me.btn_PasirinktiFakturuSaugojimoKelia)
        Me.GroupBox2.Controls.Add(Me.txtDuomenuBazesFailas)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lst_keistiKalba)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(659, 230)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'CmbPvmIds
        '
        Me.CmbPvmIds.FormattingEnabled = True
        Me.CmbPvmIds.Location = New System.Drawing.Point(583, 68)
        Me.CmbPvmIds.Name = "CmbPvmIds"
        Me.CmbPvmIds.Size = New System.Drawing.Size(40, 21)
        Me.CmbPvmIds.TabIndex = 62
        Me.CmbPvmIds.Visible = False
        '
        'CmbNumatytasPvm
        '
        Me.CmbNumatytasPvm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNumatytasPvm.FormattingEnabled = True
        Me.CmbNumatytasPvm.Location = New System.Drawing.Point(505, 14)
        Me.CmbNumatytasPvm.Name = "CmbNumatytasPvm"
        Me.CmbNumatytasPvm.Size = New System.Drawing.Size(121, 21)
        Me.CmbNumatytasPvm.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(415, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Numatytas PVM"
        '
        'cmbSriftoDydis
        '
        Me.cmbSriftoDydis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSriftoDydis.FormattingEnabled = True
        Me.cmbSriftoDydis.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbSriftoDydis.Location = New System.Drawing.Point(288, 14)
        Me.cmbSriftoDydis.Name = "cmbSriftoDydis"
        Me.cmbSriftoDydis.Size = New System.Drawing.Size(121, 21)
        Me.cmbSriftoDydis.TabIndex = 59
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(224, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "Šrifto dydis"
        '
        'btniSAFFailoKelias
        '
        Me.btniSAFFailoKelias.Location = New System.Drawing.Point(10, 119)
        Me.btniSAFFailoKelias.Name = "btniSAFFailoKelias"
        Me.btniSAFFailoKelias.Size = New System.Drawing.Size(131, 23)
        Me.btniSAFFailoKelias.TabIndex = 56
        Me.btniSAFFailoKelias.Text = "i.SAF rinkmenas saugoti"
        Me.btniSAFFailoKelias.UseVisualStyleBackColor = True
        Me.btniSAFFailoKelias.Visible = False
        '
        'txtiSAFFailoKelias
        '
        Me.txtiSAFFailoKelias.Location = New System.Drawing.Point(147, 121)
        Me.txtiSAFFailoKelias.Name = "txtiSAFFailoKelias"
        Me.txtiSAFFailoKelias.ReadOnly = True
        Me.txtiSAFFailoKelias.Size = New System.Drawing.Size(402, 20)
        Me.txtiSAFFailoKelias.TabIndex = 57
        Me.txtiSAFFailoKelias.Visible = False
        '
        'checkFakturosPavBold
        '
        Me.checkFakturosPavBold.AutoSize = True
        Me.checkFakturosPavBold.Location = New System.Drawing.Point(10, 184)
        Me.checkFakturosPavBold.Name = "checkFakturosPavBold"
        Me.checkFakturosPavBold.Size = New System.Drawing.Size(250, 17)
        Me.checkFakturosPavBold.TabIndex = 55
        Me.checkFakturosPavBold.Text = "Faktūros pavadinimą spausdinti paryškintu šriftu"
        Me.checkFakturosPavBold.UseVisualStyleBackColor = True
        '
        'checkVisadaSpausdintiSaskGavo
        '
        Me.checkVisadaSpausdintiSaskGavo.AutoSize = True
        Me.checkVisadaSpausdintiSaskGavo.Location = New System.Drawing.Point(10, 161)
        Me.checkVisadaSpausdintiSaskGavo.Name = "checkVisadaSpausdintiSaskGavo"
        Me.checkVisadaSpausdintiSaskGavo.Size = New System.Drawing.Size(484, 17)
        Me.checkVisadaSpausdintiSaskGavo.TabIndex = 54
        Me.checkVisadaSpausdintiSaskGavo.Text = "'Sąskaitą gavo' spausdinti nepriklausomai nuo to ar suvesti gaunančiojo pasirašanči" & _
    "ojo duomenys"
        Me.checkVisadaSpausdintiSaskGavo.UseVisualStyleBackColor = True
        '
        'checkRekvizitaiVienojeEiluteje
        '
        Me.checkRekvizitaiVienojeEiluteje.AutoSize = True
        Me.checkRekvizitaiVienojeEiluteje.Location = New System.Drawing.Point(10, 207)
        Me.checkRekvizitaiVienojeEiluteje.Name = "checkRekvizitaiVienojeEiluteje"
        Me.checkRekvizitaiVienojeEiluteje.Size = New System.Drawing.Size(286, 17)
        Me.checkRekvizitaiVienojeEiluteje.TabIndex = 53
        Me.checkRekvizitaiVienojeEiluteje.Text = "Pirkėjo ir pardavėjo rekvizitus spausdinti vienoje eilutėje"
        Me.checkRekvizitaiVienojeEiluteje.UseVisualStyleBackColor = True
        Me.checkRekvizitaiVienojeEiluteje.Visible = False
        '
        'cmbTikslumas
        '
        Me.cmbTikslumas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTikslumas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTikslumas.FormattingEnabled = True
        Me.cmbTikslumas.Items.AddRange(New Object() {"2", "3", "4", "5"})
        Me.cmbTikslumas.Location = New System.Drawing.Point(521, 40)
        Me.cmbTikslumas.Name = "cmbTikslumas"
        Me.cmbTikslumas.Size = New System.Drawing.Size(43, 21)
        Me.cmbTikslumas.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(224, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(270, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Faktūros tikslumas pagal nutylėjimą (skaičiai po kablelio)"
        '
        'btnDuomenuBazesFailas
        '
        Me.btnDuomenuBazesFailas.Location = New System.Drawing.Point(10, 93)
        Me.btnDuomenuBazesFailas.Name = "btnDuomenuBazesFailas"
        Me.btnDuomenuBazesFailas.Size = New System.Drawing.Size(131, 23)
        Me.btnDuomenuBazesFailas.TabIndex = 14
        Me.btnDuomenuBazesFailas.Text = "Pasirinkti duomenų bazę"
        Me.btnDuomenuBazesFailas.UseVisualStyleBackColor = True
        '
        'txtFakturuSaugojimoKelias
        '
        Me.txtFakturuSaugojimoKelias.Location = New System.Drawing.Point(147, 69)
        Me.txtFakturuSaugojimoKelias.Name = "txtFakturuSaugojimoKelias"
        Me.txtFakturuSaugojimoKelias.ReadOnly = True
        Me.txtFakturuSaugojimoKelias.Size = New System.Drawing.Size(402, 20)
        Me.txtFakturuSaugojimoKelias.TabIndex = 6
        '
        'btn_PasirinktiFakturuSaugojimoKelia
        '
        Me.btn_PasirinktiFakturuSaugojimoKelia.Location = New System.Drawing.Point(10, 67)
        Me.btn_PasirinktiFakturuSaugojimoKelia.Name = "btn_PasirinktiFakturuSaugojimoKelia"
        Me.btn_PasirinktiFakturuSaugojimoKelia.Size = New System.Drawing.Size(131, 23)
        Me.btn_PasirinktiFakturuSaugojimoKelia.TabIndex = 5
        Me.btn_PasirinktiFakturuSaugojimoKelia.Text = "Naujas faktūras saugoti"
        Me.btn_PasirinktiFakturuSaugojimoKelia.UseVisualStyleBackColor = True
        '
        'txtDuomenuBazesFailas
        '
        Me.txtDuomenuBazesFailas.Location = New System.Drawing.Point(147, 95)
        Me.txtDuomenuBazesFailas.Name = "txtDuomenuBazesFailas"
        Me.txtDuomenuBazesFailas.ReadOnly = True
        Me.txtDuomenuBazesFailas.Size = New System.Drawing.Size(402, 20)
        Me.txtDuomenuBazesFailas.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 47)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Faktūros kalba pagal nutylėjimą"
        '
        'lst_keistiKalba
        '
        Me.lst_keistiKalba.FormattingEnabled = True
        Me.lst_keistiKalba.Items.AddRange(New Object() {"Lietuvių", "Anglų", "Lietuvių/Anglų"})
        Me.lst_keistiKalba.Location = New System.Drawing.Point(101, 14)
        Me.lst_keistiKalba.Name = "lst_keistiKalba"
        Me.lst_keistiKalba.Size = New System.Drawing.Size(113, 43)
        Me.lst_keistiKalba.TabIndex = 3
        '
        'btn_Issaugoti
        '
        Me.btn_Issaugoti.Location = New System.Drawing.Point(636, 441)
        Me.btn_Issaugoti.Name = "btn_Issaugoti"
        Me.btn_Issaugoti.Size = New System.Drawing.Size(75, 23)
        Me.btn_Issaugoti.TabIndex = 2
        Me.btn_Issaugoti.Text = "Išsaugoti"
        Me.btn_Issaugoti.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(722, 496)
        Me.TabControl1.TabIndex = 16
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(714, 470)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "El. pašto"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Label5"
        '
        'CheckNespausdintiBankoKodo
        '
        Me.CheckNespausdintiBankoKodo.AutoSize = True
        Me.CheckNespausdintiBankoKodo.Location = New System.Drawing.Point(295, 184)
        Me.CheckNespausdintiBankoKodo.Name = "CheckNespausdintiBankoKodo"
        Me.CheckNespausdintiBankoKodo.Size = New System.Drawing.Size(147, 17)
        Me.CheckNespausdintiBankoKodo.TabIndex = 63
        Me.CheckNespausdintiBankoKodo.Text = "Nespausdinti banko kodo"
        Me.CheckNespausdintiBankoKodo.UseVisualStyleBackColor = True
        '
        'Nustatymai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 496)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Nustatymai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nustatymai"
        Me.TabPage3.ResumeLayout(False)
        Me.WoocommerceGroupBox.ResumeLayout(False)
        Me.WoocommerceGroupBox.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.datagridBankaiN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numUpDownLogoAukstis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDownLogoPlotis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pasirinktiKatalogaFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pasirinktiLogotipaDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pasirinktiDbDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAtvirkstinioPVMPastaba As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnIssaugotiKiti As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIsankstinesSaskPavadinimas As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnIssaugotiRekvizitus As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbKaipVadinti As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents checkArFizinis As System.Windows.Forms.CheckBox
    Friend WithEvents txtPasirasanciojoPareigos As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPasirasantysis As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtElPastas As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTelefonas As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAdresas As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPvmKodas As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPavadinimas As System.Windows.Forms.TextBox
    Friend WithEvents lblPavadinimas As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents checkOriginalusLogo As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numUpDownLogoAukstis As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUpDownLogoPlotis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbLogoLygiavimas As System.Windows.Forms.ComboBox
    Friend WithEvents btnPasirinktiLogotipa As System.Windows.Forms.Button
    Friend WithEvents txtLogotipoKelias As System.Windows.Forms.TextBox
    Friend WithEvents btnPasalintiLogotipa As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSriftoDydis As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btniSAFFailoKelias As System.Windows.Forms.Button
    Friend WithEvents txtiSAFFailoKelias As System.Windows.Forms.TextBox
    Friend WithEvents checkFakturosPavBold As System.Windows.Forms.CheckBox
    Friend WithEvents checkVisadaSpausdintiSaskGavo As System.Windows.Forms.CheckBox
    Friend WithEvents checkRekvizitaiVienojeEiluteje As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTikslumas As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDuomenuBazesFailas As System.Windows.Forms.Button
    Friend WithEvents txtFakturuSaugojimoKelias As System.Windows.Forms.TextBox
    Friend WithEvents btn_PasirinktiFakturuSaugojimoKelia As System.Windows.Forms.Button
    Friend WithEvents txtDuomenuBazesFailas As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lst_keistiKalba As System.Windows.Forms.ListBox
    Friend WithEvents btn_Issaugoti As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtKodas As System.Windows.Forms.TextBox
    Friend WithEvents cmbKodas As System.Windows.Forms.ComboBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents datagridBankaiN As System.Windows.Forms.DataGridView
    Friend WithEvents colSpausdinti As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPagrindine As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colBankoPavadinimas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaskaita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKodas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSwift As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WoocommerceGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TxtVartotojoSlapt As TextBox
    Friend WithEvents TxtVartotojoRaktas As TextBox
    Friend WithEvents LblVartotojoSlapt As Label
    Friend WithEvents LblVartotojoRaktas As Label
    Friend WithEvents TxtRestAPIUrl As TextBox
    Friend WithEvents LblRestAPIUrl As Label
    Friend WithEvents CmbNumatytasPvm As ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbPvmIds As System.Windows.Forms.ComboBox
    Friend WithEvents CmbKodasEn As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckNespausdintiBankoKodo As System.Windows.Forms.CheckBox
End Class
