<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gavejai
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gavejai))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnRedaguoti = New System.Windows.Forms.Button()
        Me.btnIstrinti = New System.Windows.Forms.Button()
        Me.btnNaujasGavejas = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabSarasas = New System.Windows.Forms.TabPage()
        Me.LblPirkejoPaieska = New System.Windows.Forms.Label()
        Me.TxtPaieska = New System.Windows.Forms.TextBox()
        Me.btnUzpildytiPagalGaveja = New System.Windows.Forms.Button()
        Me.tabNaujas = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.datagridBankai = New System.Windows.Forms.DataGridView()
        Me.colSpausdinti = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPavadinimas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaskaita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKodas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSwift = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdresas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGID = New System.Windows.Forms.TextBox()
        Me.btnIsvalyti = New System.Windows.Forms.Button()
        Me.checkArFizinis = New System.Windows.Forms.CheckBox()
        Me.btnIrasytiGaveja = New System.Windows.Forms.Button()
        Me.cmbKaipVadinti = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGPareigos = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtGElpastas = New System.Windows.Forms.TextBox()
        Me.lblImonesKodas = New System.Windows.Forms.Label()
        Me.txtGBankosask = New System.Windows.Forms.TextBox()
        Me.txtGTelefonas = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGKodas = New System.Windows.Forms.TextBox()
        Me.txtGBankas = New System.Windows.Forms.TextBox()
        Me.txtGBankokodas = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtGGavo = New System.Windows.Forms.TextBox()
        Me.txtGPvm = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtGAdresas = New System.Windows.Forms.TextBox()
        Me.txtGPavadinimas = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblPavadinimas = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabSarasas.SuspendLayout()
        Me.tabNaujas.SuspendLayout()
        CType(Me.datagridBankai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(845, 480)
        Me.DataGridView1.TabIndex = 0
        '
        'btnRedaguoti
        '
        Me.btnRedaguoti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRedaguoti.Location = New System.Drawing.Point(773, 502)
        Me.btnRedaguoti.Name = "btnRedaguoti"
        Me.btnRedaguoti.Size = New System.Drawing.Size(75, 23)
        Me.btnRedaguoti.TabIndex = 1
        Me.btnRedaguoti.Text = "&Redaguoti"
        Me.btnRedaguoti.UseVisualStyleBackColor = True
        '
        'btnIstrinti
        '
        Me.btnIstrinti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIstrinti.Location = New System.Drawing.Point(692, 502)
        Me.btnIstrinti.Name = "btnIstrinti"
        Me.btnIstrinti.Size = New System.Drawing.Size(75, 23)
        Me.btnIstrinti.TabIndex = 2
        Me.btnIstrinti.Text = "&Ištrinti"
        Me.btnIstrinti.UseVisualStyleBackColor = True
        '
        'btnNaujasGavejas
        '
        Me.btnNaujasGavejas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNaujasGavejas.Location = New System.Drawing.Point(611, 502)
        Me.btnNaujasGavejas.Name = "btnNaujasGavejas"
        Me.btnNaujasGavejas.Size = New System.Drawing.Size(75, 23)
        Me.btnNaujasGavejas.TabIndex = 3
        Me.btnNaujasGavejas.Text = "&Naujas"
        Me.btnNaujasGavejas.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabSarasas)
        Me.TabControl1.Controls.Add(Me.tabNaujas)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(862, 557)
        Me.TabControl1.TabIndex = 4
        '
        'tabSarasas
        '
        Me.tabSarasas.Controls.Add(Me.LblPirkejoPaieska)
        Me.tabSarasas.Controls.Add(Me.TxtPaieska)
        Me.tabSarasas.Controls.Add(Me.btnUzpildytiPagalGaveja)
        Me.tabSarasas.Controls.Add(Me.DataGridView1)
        Me.tabSarasas.Controls.Add(Me.btnIstrinti)
        Me.tabSarasas.Controls.Add(Me.btnNaujasGavejas)
        Me.tabSarasas.Controls.Add(Me.btnRedaguoti)
        Me.tabSarasas.Location = New System.Drawing.Point(4, 22)
        Me.tabSarasas.Name = "tabSarasas"
        Me.tabSarasas.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSarasas.Size = New System.Drawing.Size(854, 531)
        Me.tabSarasas.TabIndex = 0
        Me.tabSarasas.Text = "Sąrašas"
        Me.tabSarasas.UseVisualStyleBackColor = True
        '
        'LblPirkejoPaieska
        '
        Me.LblPirkejoPaieska.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblPirkejoPaieska.AutoSize = True
        Me.LblPirkejoPaieska.Location = New System.Drawing.Point(6, 507)
        Me.LblPirkejoPaieska.Name = "LblPirkejoPaieska"
        Me.LblPirkejoPaieska.Size = New System.Drawing.Size(45, 13)
        Me.LblPirkejoPaieska.TabIndex = 6
        Me.LblPirkejoPaieska.Text = "Paieška"
        '
        'TxtPaieska
        '
        Me.TxtPaieska.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtPaieska.Location = New System.Drawing.Point(57, 504)
        Me.TxtPaieska.Name = "TxtPaieska"
        Me.TxtPaieska.Size = New System.Drawing.Size(157, 20)
        Me.TxtPaieska.TabIndex = 5
        '
        'btnUzpildytiPagalGaveja
        '
        Me.btnUzpildytiPagalGaveja.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUzpildytiPagalGaveja.Location = New System.Drawing.Point(450, 502)
        Me.btnUzpildytiPagalGaveja.Name = "btnUzpildytiPagalGaveja"
        Me.btnUzpildytiPagalGaveja.Size = New System.Drawing.Size(155, 23)
        Me.btnUzpildytiPagalGaveja.TabIndex = 4
        Me.btnUzpildytiPagalGaveja.Text = "&Užpildyti pirkėjo duomenimis"
        Me.btnUzpildytiPagalGaveja.UseVisualStyleBackColor = True
        '
        'tabNaujas
        '
        Me.tabNaujas.Controls.Add(Me.Label3)
        Me.tabNaujas.Controls.Add(Me.datagridBankai)
        Me.tabNaujas.Controls.Add(Me.txtGID)
        Me.tabNaujas.Controls.Add(Me.btnIsvalyti)
        Me.tabNaujas.Controls.Add(Me.checkArFizinis)
        Me.tabNaujas.Controls.Add(Me.btnIrasytiGaveja)
        Me.tabNaujas.Controls.Add(Me.cmbKaipVadinti)
        Me.tabNaujas.Controls.Add(Me.Label2)
        Me.tabNaujas.Controls.Add(Me.txtGPareigos)
        Me.tabNaujas.Controls.Add(Me.Label1)
        Me.tabNaujas.Controls.Add(Me.Label11)
        Me.tabNaujas.Controls.Add(Me.txtGElpastas)
        Me.tabNaujas.Controls.Add(Me.lblImonesKodas)
        Me.tabNaujas.Controls.Add(Me.txtGBankosask)
        Me.tabNaujas.Controls.Add(Me.txtGTelefonas)
        Me.tabNaujas.Controls.Add(Me.Label16)
        Me.tabNaujas.Controls.Add(Me.txtGKodas)
        Me.tabNaujas.Controls.Add(Me.txtGBankas)
        Me.tabNaujas.Controls.Add(Me.txtGBankokodas)
        Me.tabNaujas.Controls.Add(Me.Label14)
        Me.tabNaujas.Controls.Add(Me.txtGGavo)
        Me.tabNaujas.Controls.Add(Me.txtGPvm)
        Me.tabNaujas.Controls.Add(Me.Label13)
        Me.tabNaujas.Controls.Add(Me.Label12)
        Me.tabNaujas.Controls.Add(Me.Label15)
        Me.tabNaujas.Controls.Add(Me.Label10)
        Me.tabNaujas.Controls.Add(Me.txtGAdresas)
        Me.tabNaujas.Controls.Add(Me.txtGPavadinimas)
        Me.tabNaujas.Controls.Add(Me.Label22)
        Me.tabNaujas.Controls.Add(Me.lblPavadinimas)
        Me.tabNaujas.Location = New System.Drawing.Point(4, 22)
        Me.tabNaujas.Name = "tabNaujas"
        Me.tabNaujas.Size = New System.Drawing.Size(854, 531)
        Me.tabNaujas.TabIndex = 2
        Me.tabNaujas.Text = "Naujas"
        Me.tabNaujas.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 324)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Pirkėjo banko sąskaitos"
        '
        'datagridBankai
        '
        Me.datagridBankai.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagridBankai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridBankai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSpausdinti, Me.colPavadinimas, Me.colSaskaita, Me.colKodas, Me.colSwift, Me.colLei, Me.colAdresas})
        Me.datagridBankai.Location = New System.Drawing.Point(8, 340)
        Me.datagridBankai.Name = "datagridBankai"
        Me.datagridBankai.Size = New System.Drawing.Size(821, 159)
        Me.datagridBankai.TabIndex = 55
        '
        'colSpausdinti
        '
        Me.colSpausdinti.HeaderText = "Spausdinti"
        Me.colSpausdinti.Name = "colSpausdinti"
        Me.colSpausdinti.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpausdinti.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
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
        Me.colSaskaita.Width = 130
        '
        'colKodas
        '
        Me.colKodas.HeaderText = "Banko kodas"
        Me.colKodas.Name = "colKodas"
        Me.colKodas.Width = 70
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
        'txtGID
        '
        Me.txtGID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGID.Location = New System.Drawing.Point(754, 59)
        Me.txtGID.Name = "txtGID"
        Me.txtGID.Size = New System.Drawing.Size(67, 20)
        Me.txtGID.TabIndex = 53
        Me.txtGID.Visible = False
        '
        'btnIsvalyti
        '
        Me.btnIsvalyti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIsvalyti.Location = New System.Drawing.Point(658, 505)
        Me.btnIsvalyti.Name = "btnIsvalyti"
        Me.btnIsvalyti.Size = New System.Drawing.Size(75, 23)
        Me.btnIsvalyti.TabIndex = 15
        Me.btnIsvalyti.Text = "Iš&valyti"
        Me.btnIsvalyti.UseVisualStyleBackColor = True
        '
        'checkArFizinis
        '
        Me.checkArFizinis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.checkArFizinis.AutoSize = True
        Me.checkArFizinis.Location = New System.Drawing.Point(754, 32)
        Me.checkArFizinis.Name = "checkArFizinis"
        Me.checkArFizinis.Size = New System.Drawing.Size(88, 17)
        Me.checkArFizinis.TabIndex = 13
        Me.checkArFizinis.Text = "Fizinis asmuo"
        Me.checkArFizinis.UseVisualStyleBackColor = True
        '
        'btnIrasytiGaveja
        '
        Me.btnIrasytiGaveja.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIrasytiGaveja.Location = New System.Drawing.Point(754, 505)
        Me.btnIrasytiGaveja.Name = "btnIrasytiGaveja"
        Me.btnIrasytiGaveja.Size = New System.Drawing.Size(75, 23)
        Me.btnIrasytiGaveja.TabIndex = 14
        Me.btnIrasytiGaveja.Text = "Įr&ašyti"
        Me.btnIrasytiGaveja.UseVisualStyleBackColor = True
        '
        'cmbKaipVadinti
        '
        Me.cmbKaipVadinti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKaipVadinti.FormattingEnabled = True
        Me.cmbKaipVadinti.Items.AddRange(New Object() {"Pirkėjas", "Paslaugų gavėjas"})
        Me.cmbKaipVadinti.Location = New System.Drawing.Point(127, 295)
        Me.cmbKaipVadinti.MaxLength = 40
        Me.cmbKaipVadinti.Name = "cmbKaipVadinti"
        Me.cmbKaipVadinti.Size = New System.Drawing.Size(605, 21)
        Me.cmbKaipVadinti.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 298)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Įmonė yra"
        '
        'txtGPareigos
        '
        Me.txtGPareigos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGPareigos.Location = New System.Drawing.Point(127, 269)
        Me.txtGPareigos.Name = "txtGPareigos"
        Me.txtGPareigos.Size = New System.Drawing.Size(605, 20)
        Me.txtGPareigos.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 272)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Pasirašančiojo pareigos"
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Telefonas"
        '
        'txtGElpastas
        '
        Me.txtGElpastas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGElpastas.Location = New System.Drawing.Point(127, 139)
        Me.txtGElpastas.Name = "txtGElpastas"
        Me.txtGElpastas.Size = New System.Drawing.Size(605, 20)
        Me.txtGElpastas.TabIndex = 6
        '
        'lblImonesKodas
        '
        Me.lblImonesKodas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImonesKodas.AutoSize = True
        Me.lblImonesKodas.Location = New System.Drawing.Point(3, 38)
        Me.lblImonesKodas.Name = "lblImonesKodas"
        Me.lblImonesKodas.Size = New System.Drawing.Size(73, 13)
        Me.lblImonesKodas.TabIndex = 45
        Me.lblImonesKodas.Text = "Įmonės kodas"
        '
        'txtGBankosask
        '
        Me.txtGBankosask.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGBankosask.Location = New System.Drawing.Point(127, 113)
        Me.txtGBankosask.Name = "txtGBankosask"
        Me.txtGBankosask.Size = New System.Drawing.Size(605, 20)
        Me.txtGBankosask.TabIndex = 5
        '
        'txtGTelefonas
        '
        Me.txtGTelefonas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGTelefonas.Location = New System.Drawing.Point(127, 217)
        Me.txtGTelefonas.Name = "txtGTelefonas"
        Me.txtGTelefonas.Size = New System.Drawing.Size(605, 20)
        Me.txtGTelefonas.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "PVM kodas"
        '
        'txtGKodas
        '
        Me.txtGKodas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGKodas.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGKodas.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGKodas.Location = New System.Drawing.Point(127, 35)
        Me.txtGKodas.Name = "txtGKodas"
        Me.txtGKodas.Size = New System.Drawing.Size(605, 20)
        Me.txtGKodas.TabIndex = 2
        '
        'txtGBankas
        '
        Me.txtGBankas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGBankas.Location = New System.Drawing.Point(127, 87)
        Me.txtGBankas.Name = "txtGBankas"
        Me.txtGBankas.Size = New System.Drawing.Size(605, 20)
        Me.txtGBankas.TabIndex = 4
        '
        'txtGBankokodas
        '
        Me.txtGBankokodas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGBankokodas.Location = New System.Drawing.Point(127, 191)
        Me.txtGBankokodas.Name = "txtGBankokodas"
        Me.txtGBankokodas.Size = New System.Drawing.Size(605, 20)
        Me.txtGBankokodas.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Bankas"
        '
        'txtGGavo
        '
        Me.txtGGavo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGGavo.Location = New System.Drawing.Point(127, 243)
        Me.txtGGavo.Name = "txtGGavo"
        Me.txtGGavo.Size = New System.Drawing.Size(605, 20)
        Me.txtGGavo.TabIndex = 10
        '
        'txtGPvm
        '
        Me.txtGPvm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGPvm.Location = New System.Drawing.Point(127, 61)
        Me.txtGPvm.Name = "txtGPvm"
        Me.txtGPvm.Size = New System.Drawing.Size(605, 20)
        Me.txtGPvm.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 194)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "Banko kodas"
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 116)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Banko sąskaita"
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 168)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Adresas"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "El. paštas"
        '
        'txtGAdresas
        '
        Me.txtGAdresas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGAdresas.Location = New System.Drawing.Point(127, 165)
        Me.txtGAdresas.Name = "txtGAdresas"
        Me.txtGAdresas.Size = New System.Drawing.Size(605, 20)
        Me.txtGAdresas.TabIndex = 7
        '
        'txtGPavadinimas
        '
        Me.txtGPavadinimas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGPavadinimas.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGPavadinimas.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGPavadinimas.Location = New System.Drawing.Point(127, 9)
        Me.txtGPavadinimas.Name = "txtGPavadinimas"
        Me.txtGPavadinimas.Size = New System.Drawing.Size(605, 20)
        Me.txtGPavadinimas.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 246)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "Pasirašantysis"
        '
        'lblPavadinimas
        '
        Me.lblPavadinimas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPavadinimas.AutoSize = True
        Me.lblPavadinimas.Location = New System.Drawing.Point(3, 12)
        Me.lblPavadinimas.Name = "lblPavadinimas"
        Me.lblPavadinimas.Size = New System.Drawing.Size(67, 13)
        Me.lblPavadinimas.TabIndex = 35
        Me.lblPavadinimas.Text = "Pavadinimas"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Gavejai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(886, 581)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(350, 440)
        Me.Name = "Gavejai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pirkėjai"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabSarasas.ResumeLayout(False)
        Me.tabSarasas.PerformLayout()
        Me.tabNaujas.ResumeLayout(False)
        Me.tabNaujas.PerformLayout()
        CType(Me.datagridBankai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnRedaguoti As System.Windows.Forms.Button
    Friend WithEvents btnIstrinti As System.Windows.Forms.Button
    Friend WithEvents btnNaujasGavejas As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabSarasas As System.Windows.Forms.TabPage
    Friend WithEvents tabNaujas As System.Windows.Forms.TabPage
    Friend WithEvents txtGElpastas As System.Windows.Forms.TextBox
    Friend WithEvents txtGBankosask As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGBankas As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtGPvm As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtGPavadinimas As System.Windows.Forms.TextBox
    Friend WithEvents lblPavadinimas As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblImonesKodas As System.Windows.Forms.Label
    Friend WithEvents txtGTelefonas As System.Windows.Forms.TextBox
    Friend WithEvents txtGKodas As System.Windows.Forms.TextBox
    Friend WithEvents txtGBankokodas As System.Windows.Forms.TextBox
    Friend WithEvents txtGGavo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtGAdresas As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtGPareigos As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbKaipVadinti As System.Windows.Forms.ComboBox
    Friend WithEvents btnIrasytiGaveja As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents checkArFizinis As System.Windows.Forms.CheckBox
    Friend WithEvents btnIsvalyti As System.Windows.Forms.Button
    Friend WithEvents btnUzpildytiPagalGaveja As System.Windows.Forms.Button
    Friend WithEvents txtGID As System.Windows.Forms.TextBox
    Friend WithEvents datagridBankai As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents colSpausdinti As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPavadinimas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaskaita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKodas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSwift As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblPirkejoPaieska As System.Windows.Forms.Label
    Friend WithEvents TxtPaieska As System.Windows.Forms.TextBox
End Class
