<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NaujaImone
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NaujaImone))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckNePvmMoketojas = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbKaipVadintiEN = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblKodas = New System.Windows.Forms.Label()
        Me.cmbKodasEN = New System.Windows.Forms.ComboBox()
        Me.cmbKodasLT = New System.Windows.Forms.ComboBox()
        Me.cmbKaipVadintiLT = New System.Windows.Forms.ComboBox()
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPvmKodas = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPavadinimas = New System.Windows.Forms.TextBox()
        Me.txtKodas = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnAtsaukti = New System.Windows.Forms.Button()
        Me.btnGerai = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.datagridBankai = New System.Windows.Forms.DataGridView()
        Me.colPagrindine = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSpausdinti = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPavadinimas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaskaita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKodas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSwift = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdresas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datagridBankai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CheckNePvmMoketojas)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cmbKaipVadintiEN)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblKodas)
        Me.GroupBox1.Controls.Add(Me.cmbKodasEN)
        Me.GroupBox1.Controls.Add(Me.cmbKodasLT)
        Me.GroupBox1.Controls.Add(Me.cmbKaipVadintiLT)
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
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPvmKodas)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPavadinimas)
        Me.GroupBox1.Controls.Add(Me.txtKodas)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(896, 366)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nauja įmonė"
        '
        'CheckNePvmMoketojas
        '
        Me.CheckNePvmMoketojas.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CheckNePvmMoketojas.AutoSize = True
        Me.CheckNePvmMoketojas.Checked = True
        Me.CheckNePvmMoketojas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckNePvmMoketojas.Location = New System.Drawing.Point(598, 148)
        Me.CheckNePvmMoketojas.Name = "CheckNePvmMoketojas"
        Me.CheckNePvmMoketojas.Size = New System.Drawing.Size(117, 17)
        Me.CheckNePvmMoketojas.TabIndex = 31
        Me.CheckNePvmMoketojas.Text = "Ne PVM mokėtojas"
        Me.CheckNePvmMoketojas.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(595, 343)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(282, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Laukelis yra naudojamas spausdinant faktūras anglų kalba"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(595, 95)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(282, 13)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Laukelis yra naudojamas spausdinant faktūras anglų kalba"
        '
        'cmbKaipVadintiEN
        '
        Me.cmbKaipVadintiEN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKaipVadintiEN.FormattingEnabled = True
        Me.cmbKaipVadintiEN.Items.AddRange(New Object() {"Seller", "Service Provider"})
        Me.cmbKaipVadintiEN.Location = New System.Drawing.Point(167, 335)
        Me.cmbKaipVadintiEN.MaxLength = 40
        Me.cmbKaipVadintiEN.Name = "cmbKaipVadintiEN"
        Me.cmbKaipVadintiEN.Size = New System.Drawing.Size(409, 21)
        Me.cmbKaipVadintiEN.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 338)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Įmonė yra (anglų kalba)"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(138, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Kas yra kodas (anglų kalba)"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Kas yra kodas (lietuvių kalba)"
        '
        'lblKodas
        '
        Me.lblKodas.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKodas.AutoSize = True
        Me.lblKodas.Location = New System.Drawing.Point(3, 42)
        Me.lblKodas.Name = "lblKodas"
        Me.lblKodas.Size = New System.Drawing.Size(37, 13)
        Me.lblKodas.TabIndex = 24
        Me.lblKodas.Text = "Kodas"
        '
        'cmbKodasEN
        '
        Me.cmbKodasEN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodasEN.FormattingEnabled = True
        Me.cmbKodasEN.Items.AddRange(New Object() {"ID", "Individual Activity Certificate", "Personal Code", "Identification number", "Business ID", "Business Certificate ID"})
        Me.cmbKodasEN.Location = New System.Drawing.Point(167, 92)
        Me.cmbKodasEN.Name = "cmbKodasEN"
        Me.cmbKodasEN.Size = New System.Drawing.Size(409, 21)
        Me.cmbKodasEN.TabIndex = 3
        '
        'cmbKodasLT
        '
        Me.cmbKodasLT.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodasLT.FormattingEnabled = True
        Me.cmbKodasLT.Items.AddRange(New Object() {"Kodas", "Individualios veiklos pažyma", "Asmens kodas", "Identifikacinis numeris", "Įmonės kodas", "Verslo liudijimas"})
        Me.cmbKodasLT.Location = New System.Drawing.Point(167, 65)
        Me.cmbKodasLT.Name = "cmbKodasLT"
        Me.cmbKodasLT.Size = New System.Drawing.Size(409, 21)
        Me.cmbKodasLT.TabIndex = 2
        '
        'cmbKaipVadintiLT
        '
        Me.cmbKaipVadintiLT.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKaipVadintiLT.FormattingEnabled = True
        Me.cmbKaipVadintiLT.Items.AddRange(New Object() {"Pardavėjas", "Paslaugų teikėjas"})
        Me.cmbKaipVadintiLT.Location = New System.Drawing.Point(167, 306)
        Me.cmbKaipVadintiLT.MaxLength = 40
        Me.cmbKaipVadintiLT.Name = "cmbKaipVadintiLT"
        Me.cmbKaipVadintiLT.Size = New System.Drawing.Size(409, 21)
        Me.cmbKaipVadintiLT.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 309)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Įmonė yra (lietuvių kalba)"
        '
        'checkArFizinis
        '
        Me.checkArFizinis.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkArFizinis.AutoSize = True
        Me.checkArFizinis.Location = New System.Drawing.Point(598, 41)
        Me.checkArFizinis.Name = "checkArFizinis"
        Me.checkArFizinis.Size = New System.Drawing.Size(88, 17)
        Me.checkArFizinis.TabIndex = 1
        Me.checkArFizinis.Text = "Fizinis asmuo"
        Me.checkArFizinis.UseVisualStyleBackColor = True
        '
        'txtPasirasanciojoPareigos
        '
        Me.txtPasirasanciojoPareigos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPasirasanciojoPareigos.Location = New System.Drawing.Point(167, 277)
        Me.txtPasirasanciojoPareigos.MaxLength = 30
        Me.txtPasirasanciojoPareigos.Name = "txtPasirasanciojoPareigos"
        Me.txtPasirasanciojoPareigos.Size = New System.Drawing.Size(409, 20)
        Me.txtPasirasanciojoPareigos.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Pasirašančiojo pareigos"
        '
        'txtPasirasantysis
        '
        Me.txtPasirasantysis.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPasirasantysis.Location = New System.Drawing.Point(167, 251)
        Me.txtPasirasantysis.MaxLength = 50
        Me.txtPasirasantysis.Name = "txtPasirasantysis"
        Me.txtPasirasantysis.Size = New System.Drawing.Size(409, 20)
        Me.txtPasirasantysis.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Pasirašantysis"
        '
        'txtElPastas
        '
        Me.txtElPastas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtElPastas.Location = New System.Drawing.Point(167, 225)
        Me.txtElPastas.MaxLength = 40
        Me.txtElPastas.Name = "txtElPastas"
        Me.txtElPastas.Size = New System.Drawing.Size(409, 20)
        Me.txtElPastas.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "El. paštas"
        '
        'txtTelefonas
        '
        Me.txtTelefonas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefonas.Location = New System.Drawing.Point(167, 199)
        Me.txtTelefonas.MaxLength = 20
        Me.txtTelefonas.Name = "txtTelefonas"
        Me.txtTelefonas.Size = New System.Drawing.Size(409, 20)
        Me.txtTelefonas.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Telefono nr."
        '
        'txtAdresas
        '
        Me.txtAdresas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdresas.Location = New System.Drawing.Point(167, 172)
        Me.txtAdresas.MaxLength = 80
        Me.txtAdresas.Name = "txtAdresas"
        Me.txtAdresas.Size = New System.Drawing.Size(409, 20)
        Me.txtAdresas.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Adresas"
        '
        'txtPvmKodas
        '
        Me.txtPvmKodas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPvmKodas.Location = New System.Drawing.Point(167, 146)
        Me.txtPvmKodas.MaxLength = 30
        Me.txtPvmKodas.Name = "txtPvmKodas"
        Me.txtPvmKodas.Size = New System.Drawing.Size(409, 20)
        Me.txtPvmKodas.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "PVM kodas"
        '
        'txtPavadinimas
        '
        Me.txtPavadinimas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPavadinimas.Location = New System.Drawing.Point(167, 120)
        Me.txtPavadinimas.MaxLength = 50
        Me.txtPavadinimas.Name = "txtPavadinimas"
        Me.txtPavadinimas.Size = New System.Drawing.Size(409, 20)
        Me.txtPavadinimas.TabIndex = 4
        '
        'txtKodas
        '
        Me.txtKodas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKodas.Location = New System.Drawing.Point(167, 39)
        Me.txtKodas.MaxLength = 25
        Me.txtKodas.Name = "txtKodas"
        Me.txtKodas.Size = New System.Drawing.Size(409, 20)
        Me.txtKodas.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Pavadinimas"
        '
        'btnAtsaukti
        '
        Me.btnAtsaukti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAtsaukti.Location = New System.Drawing.Point(833, 594)
        Me.btnAtsaukti.Name = "btnAtsaukti"
        Me.btnAtsaukti.Size = New System.Drawing.Size(75, 23)
        Me.btnAtsaukti.TabIndex = 15
        Me.btnAtsaukti.Text = "&Atšaukti"
        Me.btnAtsaukti.UseVisualStyleBackColor = True
        '
        'btnGerai
        '
        Me.btnGerai.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGerai.Location = New System.Drawing.Point(752, 594)
        Me.btnGerai.Name = "btnGerai"
        Me.btnGerai.Size = New System.Drawing.Size(75, 23)
        Me.btnGerai.TabIndex = 14
        Me.btnGerai.Text = "&Gerai"
        Me.btnGerai.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'datagridBankai
        '
        Me.datagridBankai.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagridBankai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.datagridBankai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridBankai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPagrindine, Me.colSpausdinti, Me.colPavadinimas, Me.colSaskaita, Me.colKodas, Me.colSwift, Me.colLei, Me.colAdresas})
        Me.datagridBankai.Location = New System.Drawing.Point(12, 420)
        Me.datagridBankai.Name = "datagridBankai"
        Me.datagridBankai.Size = New System.Drawing.Size(896, 168)
        Me.datagridBankai.TabIndex = 13
        '
        'colPagrindine
        '
        Me.colPagrindine.HeaderText = "Pagrindinė sąskaita"
        Me.colPagrindine.Name = "colPagrindine"
        Me.colPagrindine.Width = 80
        '
        'colSpausdinti
        '
        Me.colSpausdinti.HeaderText = "Spausdinti"
        Me.colSpausdinti.Name = "colSpausdinti"
        Me.colSpausdinti.Width = 70
        '
        'colPavadinimas
        '
        Me.colPavadinimas.HeaderText = "Banko pavadinimas"
        Me.colPavadinimas.Name = "colPavadinimas"
        Me.colPavadinimas.Width = 150
        '
        'colSaskaita
        '
        Me.colSaskaita.HeaderText = "Sąskaitos nr. (IBAN)"
        Me.colSaskaita.Name = "colSaskaita"
        Me.colSaskaita.Width = 200
        '
        'colKodas
        '
        Me.colKodas.HeaderText = "Banko kodas"
        Me.colKodas.Name = "colKodas"
        Me.colKodas.Width = 60
        '
        'colSwift
        '
        Me.colSwift.HeaderText = "SWIFT kodas"
        Me.colSwift.Name = "colSwift"
        Me.colSwift.Width = 60
        '
        'colLei
        '
        Me.colLei.HeaderText = "LEI kodas"
        Me.colLei.Name = "colLei"
        '
        'colAdresas
        '
        Me.colAdresas.HeaderText = "Banko adresas"
        Me.colAdresas.Name = "colAdresas"
        Me.colAdresas.Width = 160
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 394)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Įmonės banko sąskaitos"
        '
        'NaujaImone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 625)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.datagridBankai)
        Me.Controls.Add(Me.btnGerai)
        Me.Controls.Add(Me.btnAtsaukti)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1200, 667)
        Me.MinimumSize = New System.Drawing.Size(600, 667)
        Me.Name = "NaujaImone"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sukurti naują įmonę"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datagridBankai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPavadinimas As System.Windows.Forms.TextBox
    Friend WithEvents txtKodas As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPvmKodas As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKaipVadintiLT As System.Windows.Forms.ComboBox
    Friend WithEvents btnAtsaukti As System.Windows.Forms.Button
    Friend WithEvents btnGerai As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbKodasLT As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKodasEN As System.Windows.Forms.ComboBox
    Friend WithEvents lblKodas As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKaipVadintiEN As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents datagridBankai As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents colPagrindine As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSpausdinti As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPavadinimas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaskaita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKodas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSwift As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckNePvmMoketojas As System.Windows.Forms.CheckBox
End Class
