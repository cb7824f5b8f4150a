<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uzsakymai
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Uzsakymai))
        Me.DataGridViewUzsakymai = New System.Windows.Forms.DataGridView()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatusas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUzsakovas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTelefonas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSuma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPristatymoAdresas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnUzkrautiUzsakymus = New System.Windows.Forms.Button()
        Me.BtnPerziureti = New System.Windows.Forms.Button()
        Me.ListBoxUzsakymuSkaicius = New System.Windows.Forms.ListBox()
        Me.TabControlUzsakymai = New System.Windows.Forms.TabControl()
        Me.TabPageUzsakymai = New System.Windows.Forms.TabPage()
        Me.TabPagePerziura = New System.Windows.Forms.TabPage()
        Me.BtnSpausdintiEtiketes = New System.Windows.Forms.Button()
        Me.TxtUzsakymoData = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtUzsakymoStatusas = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtTarpineSuma = New System.Windows.Forms.TextBox()
        Me.TxtVisoKiekis = New System.Windows.Forms.TextBox()
        Me.BtnGriztiISarasa = New System.Windows.Forms.Button()
        Me.BtnIsankstineUzsakymui = New System.Windows.Forms.Button()
        Me.TxtPristatymoKaina = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtPristatymoBudas = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtBendraSuma = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPristatymoAdresas = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtElpastas = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtTelefonas = New System.Windows.Forms.TextBox()
        Me.TxtUzsakovas = New System.Windows.Forms.TextBox()
        Me.TxtUzsakymoID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridViewPerziura = New System.Windows.Forms.DataGridView()
        Me.colItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItemQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItemPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItemTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageSpausd = New System.Windows.Forms.TabPage()
        Me.DataGridSpausdinti = New System.Windows.Forms.DataGridView()
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPavadinimas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAprasymas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuGeneruotiSask = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripGeneruotiVienaEil = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripGeneruotiVisasEil = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridViewUzsakymai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlUzsakymai.SuspendLayout()
        Me.TabPageUzsakymai.SuspendLayout()
        Me.TabPagePerziura.SuspendLayout()
        CType(Me.DataGridViewPerziura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSpausd.SuspendLayout()
        CType(Me.DataGridSpausdinti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGeneruotiSask.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewUzsakymai
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewUzsakymai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewUzsakymai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewUzsakymai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colData, Me.colStatusas, Me.colUzsakovas, Me.colTelefonas, Me.colEmail, Me.colSuma, Me.colPristatymoAdresas})
        Me.DataGridViewUzsakymai.Location = New System.Drawing.Point(0, 3)
        Me.DataGridViewUzsakymai.Name = "DataGridViewUzsakymai"
        Me.DataGridViewUzsakymai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewUzsakymai.Size = New System.Drawing.Size(934, 416)
        Me.DataGridViewUzsakymai.TabIndex = 0
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.Name = "colId"
        Me.colId.Width = 50
        '
        'colData
        '
        DataGridViewCellStyle18.Format = "d"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.colData.DefaultCellStyle = DataGridViewCellStyle18
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.Width = 70
        '
        'colStatusas
        '
        Me.colStatusas.HeaderText = "Statusas"
        Me.colStatusas.Name = "colStatusas"
        Me.colStatusas.Width = 80
        '
        'colUzsakovas
        '
        Me.colUzsakovas.HeaderText = "Užsakovas"
        Me.colUzsakovas.Name = "colUzsakovas"
        Me.colUzsakovas.Width = 150
        '
        'colTelefonas
        '
        Me.colTelefonas.HeaderText = "Telefonas"
        Me.colTelefonas.Name = "colTelefonas"
        '
        'colEmail
        '
        Me.colEmail.HeaderText = "El. paštas"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.Width = 150
        '
        'colSuma
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.colSuma.DefaultCellStyle = DataGridViewCellStyle19
        Me.colSuma.HeaderText = "Suma"
        Me.colSuma.Name = "colSuma"
        Me.colSuma.Width = 60
        '
        'colPristatymoAdresas
        '
        Me.colPristatymoAdresas.HeaderText = "Pristatymo adresas"
        Me.colPristatymoAdresas.Name = "colPristatymoAdresas"
        Me.colPristatymoAdresas.Width = 300
        '
        'BtnUzkrautiUzsakymus
        '
        Me.BtnUzkrautiUzsakymus.Location = New System.Drawing.Point(6, 435)
        Me.BtnUzkrautiUzsakymus.Name = "BtnUzkrautiUzsakymus"
        Me.BtnUzkrautiUzsakymus.Size = New System.Drawing.Size(125, 43)
        Me.BtnUzkrautiUzsakymus.TabIndex = 1
        Me.BtnUzkrautiUzsakymus.Text = "&Užkrauti paskutinius užsakymus"
        Me.BtnUzkrautiUzsakymus.UseVisualStyleBackColor = True
        '
        'BtnPerziureti
        '
        Me.BtnPerziureti.Location = New System.Drawing.Point(824, 438)
        Me.BtnPerziureti.Name = "BtnPerziureti"
        Me.BtnPerziureti.Size = New System.Drawing.Size(110, 36)
        Me.BtnPerziureti.TabIndex = 2
        Me.BtnPerziureti.Text = "&Peržiūrėti pasirinktą užsakymą"
        Me.BtnPerziureti.UseVisualStyleBackColor = True
        '
        'ListBoxUzsakymuSkaicius
        '
        Me.ListBoxUzsakymuSkaicius.FormattingEnabled = True
        Me.ListBoxUzsakymuSkaicius.Location = New System.Drawing.Point(137, 435)
        Me.ListBoxUzsakymuSkaicius.Name = "ListBoxUzsakymuSkaicius"
        Me.ListBoxUzsakymuSkaicius.Size = New System.Drawing.Size(120, 43)
        Me.ListBoxUzsakymuSkaicius.TabIndex = 3
        '
        'TabControlUzsakymai
        '
        Me.TabControlUzsakymai.Controls.Add(Me.TabPageUzsakymai)
        Me.TabControlUzsakymai.Controls.Add(Me.TabPagePerziura)
        Me.TabControlUzsakymai.Controls.Add(Me.TabPageSpausd)
        Me.TabControlUzsakymai.Location = New System.Drawing.Point(0, 0)
        Me.TabControlUzsakymai.Name = "TabControlUzsakymai"
        Me.TabControlUzsakymai.SelectedIndex = 0
        Me.TabControlUzsakymai.Size = New System.Drawing.Size(950, 509)
        Me.TabControlUzsakymai.TabIndex = 4
        '
        'TabPageUzsakymai
        '
        Me.TabPageUzsakymai.Controls.Add(Me.DataGridViewUzsakymai)
        Me.TabPageUzsakymai.Controls.Add(Me.BtnPerziureti)
        Me.TabPageUzsakymai.Controls.Add(Me.ListBoxUzsakymuSkaicius)
        Me.TabPageUzsakymai.Controls.Add(Me.BtnUzkrautiUzsakymus)
        Me.TabPageUzsakymai.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUzsakymai.Name = "TabPageUzsakymai"
        Me.TabPageUzsakymai.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageUzsakymai.Size = New System.Drawing.Size(942, 483)
        Me.TabPageUzsakymai.TabIndex = 0
        Me.TabPageUzsakymai.Text = "Woocommerce užsakymai"
        Me.TabPageUzsakymai.UseVisualStyleBackColor = True
        '
        'TabPagePerziura
        '
        Me.TabPagePerziura.Controls.Add(Me.BtnSpausdintiEtiketes)
        Me.TabPagePerziura.Controls.Add(Me.TxtUzsakymoData)
        Me.TabPagePerziura.Controls.Add(Me.Label12)
        Me.TabPagePerziura.Controls.Add(Me.TxtUzsakymoStatusas)
        Me.TabPagePerziura.Controls.Add(Me.Label11)
        Me.TabPagePerziura.Controls.Add(Me.Label10)
        Me.TabPagePerziura.Controls.Add(Me.Label9)
        Me.TabPagePerziura.Controls.Add(Me.TxtTarpineSuma)
        Me.TabPagePerziura.Controls.Add(Me.TxtVisoKiekis)
        Me.TabPagePerziura.Controls.Add(Me.BtnGriztiISarasa)
        Me.TabPagePerziura.Controls.Add(Me.BtnIsankstineUzsakymui)
        Me.TabPagePerziura.Controls.Add(Me.TxtPristatymoKaina)
        Me.TabPagePerziura.Controls.Add(Me.Label8)
        Me.TabPagePerziura.Controls.Add(Me.TxtPristatymoBudas)
        Me.TabPagePerziura.Controls.Add(Me.Label7)
        Me.TabPagePerziura.Controls.Add(Me.TxtBendraSuma)
        Me.TabPagePerziura.Controls.Add(Me.Label6)
        Me.TabPagePerziura.Controls.Add(Me.TxtPristatymoAdresas)
        Me.TabPagePerziura.Controls.Add(Me.Label5)
        Me.TabPagePerziura.Controls.Add(Me.TxtElpastas)
        Me.TabPagePerziura.Controls.Add(Me.Label4)
        Me.TabPagePerziura.Controls.Add(Me.TxtTelefonas)
        Me.TabPagePerziura.Controls.Add(Me.TxtUzsakovas)
        Me.TabPagePerziura.Controls.Add(Me.TxtUzsakymoID)
        Me.TabPagePerziura.Controls.Add(Me.Label3)
        Me.TabPagePerziura.Controls.Add(Me.Label2)
        Me.TabPagePerziura.Controls.Add(Me.Label1)
        Me.TabPagePerziura.Controls.Add(Me.DataGridViewPerziura)
        Me.TabPagePerziura.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePerziura.Name = "TabPagePerziura"
        Me.TabPagePerziura.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePerziura.Size = New System.Drawing.Size(942, 483)
        Me.TabPagePerziura.TabIndex = 1
        Me.TabPagePerziura.Text = "Užsakymo peržiūra"
        Me.TabPagePerziura.UseVisualStyleBackColor = True
        '
        'BtnSpausdintiEtiketes
        '
        Me.BtnSpausdintiEtiketes.Location = New System.Drawing.Point(606, 441)
        Me.BtnSpausdintiEtiketes.Name = "BtnSpausdintiEtiketes"
        Me.BtnSpausdintiEtiketes.Size = New System.Drawing.Size(104, 36)
        Me.BtnSpausdintiEtiketes.TabIndex = 27
        Me.BtnSpausdintiEtiketes.Text = "S&pausdinti etiketes"
        Me.BtnSpausdintiEtiketes.UseVisualStyleBackColor = True
        '
        'TxtUzsakymoData
        '
        Me.TxtUzsakymoData.Location = New System.Drawing.Point(347, 55)
        Me.TxtUzsakymoData.Name = "TxtUzsakymoData"
        Me.TxtUzsakymoData.Size = New System.Drawing.Size(147, 20)
        Me.TxtUzsakymoData.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(261, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Užsakymo data"
        '
        'TxtUzsakymoStatusas
        '
        Me.TxtUzsakymoStatusas.Location = New System.Drawing.Point(320, 3)
        Me.TxtUzsakymoStatusas.Name = "TxtUzsakymoStatusas"
        Me.TxtUzsakymoStatusas.Size = New System.Drawing.Size(174, 20)
        Me.TxtUzsakymoStatusas.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(216, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Užsakymo statusas"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label10.Location = New System.Drawing.Point(407, 400)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Tarpinė suma"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label9.Location = New System.Drawing.Point(188, 400)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Viso prekių kiekis"
        '
        'TxtTarpineSuma
        '
        Me.TxtTarpineSuma.Location = New System.Drawing.Point(496, 397)
        Me.TxtTarpineSuma.Name = "TxtTarpineSuma"
        Me.TxtTarpineSuma.Size = New System.Drawing.Size(100, 20)
        Me.TxtTarpineSuma.TabIndex = 20
        Me.TxtTarpineSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtVisoKiekis
        '
        Me.TxtVisoKiekis.Location = New System.Drawing.Point(301, 397)
        Me.TxtVisoKiekis.Name = "TxtVisoKiekis"
        Me.TxtVisoKiekis.Size = New System.Drawing.Size(100, 20)
        Me.TxtVisoKiekis.TabIndex = 19
        Me.TxtVisoKiekis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnGriztiISarasa
        '
        Me.BtnGriztiISarasa.Location = New System.Drawing.Point(716, 441)
        Me.BtnGriztiISarasa.Name = "BtnGriztiISarasa"
        Me.BtnGriztiISarasa.Size = New System.Drawing.Size(104, 36)
        Me.BtnGriztiISarasa.TabIndex = 18
        Me.BtnGriztiISarasa.Text = "Grįžti į &sąrašą"
        Me.BtnGriztiISarasa.UseVisualStyleBackColor = True
        '
        'BtnIsankstineUzsakymui
        '
        Me.BtnIsankstineUzsakymui.Location = New System.Drawing.Point(826, 441)
        Me.BtnIsankstineUzsakymui.Name = "BtnIsankstineUzsakymui"
        Me.BtnIsankstineUzsakymui.Size = New System.Drawing.Size(104, 36)
        Me.BtnIsankstineUzsakymui.TabIndex = 17
        Me.BtnIsankstineUzsakymui.Text = "&Generuoti sąskaitą užsakymui >>"
        Me.BtnIsankstineUzsakymui.UseVisualStyleBackColor = True
        '
        'TxtPristatymoKaina
        '
        Me.TxtPristatymoKaina.Location = New System.Drawing.Point(713, 397)
        Me.TxtPristatymoKaina.Name = "TxtPristatymoKaina"
        Me.TxtPristatymoKaina.Size = New System.Drawing.Size(93, 20)
        Me.TxtPristatymoKaina.TabIndex = 16
        Me.TxtPristatymoKaina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label8.Location = New System.Drawing.Point(607, 400)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Pristatymo kaina"
        '
        'TxtPristatymoBudas
        '
        Me.TxtPristatymoBudas.Location = New System.Drawing.Point(610, 29)
        Me.TxtPristatymoBudas.Name = "TxtPristatymoBudas"
        Me.TxtPristatymoBudas.Size = New System.Drawing.Size(273, 20)
        Me.TxtPristatymoBudas.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(517, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Pristatymo būdas"
        '
        'TxtBendraSuma
        '
        Me.TxtBendraSuma.Location = New System.Drawing.Point(301, 423)
        Me.TxtBendraSuma.Name = "TxtBendraSuma"
        Me.TxtBendraSuma.Size = New System.Drawing.Size(100, 20)
        Me.TxtBendraSuma.TabIndex = 12
        Me.TxtBendraSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label6.Location = New System.Drawing.Point(156, 426)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Bendra užsakymo suma"
        '
        'TxtPristatymoAdresas
        '
        Me.TxtPristatymoAdresas.Location = New System.Drawing.Point(610, 3)
        Me.TxtPristatymoAdresas.Name = "TxtPristatymoAdresas"
        Me.TxtPristatymoAdresas.Size = New System.Drawing.Size(273, 20)
        Me.TxtPristatymoAdresas.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(509, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Pristatymo adresas"
        '
        'TxtElpastas
        '
        Me.TxtElpastas.Location = New System.Drawing.Point(320, 29)
        Me.TxtElpastas.Name = "TxtElpastas"
        Me.TxtElpastas.Size = New System.Drawing.Size(174, 20)
        Me.TxtElpastas.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(261, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "El. paštas"
        '
        'TxtTelefonas
        '
        Me.TxtTelefonas.Location = New System.Drawing.Point(74, 55)
        Me.TxtTelefonas.Name = "TxtTelefonas"
        Me.TxtTelefonas.Size = New System.Drawing.Size(157, 20)
        Me.TxtTelefonas.TabIndex = 6
        '
        'TxtUzsakovas
        '
        Me.TxtUzsakovas.Location = New System.Drawing.Point(74, 29)
        Me.TxtUzsakovas.Name = "TxtUzsakovas"
        Me.TxtUzsakovas.Size = New System.Drawing.Size(157, 20)
        Me.TxtUzsakovas.TabIndex = 5
        '
        'TxtUzsakymoID
        '
        Me.TxtUzsakymoID.Location = New System.Drawing.Point(84, 3)
        Me.TxtUzsakymoID.Name = "TxtUzsakymoID"
        Me.TxtUzsakymoID.Size = New System.Drawing.Size(126, 20)
        Me.TxtUzsakymoID.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Telefonas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Užsakovas"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Užsakymo ID"
        '
        'DataGridViewPerziura
        '
        Me.DataGridViewPerziura.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPerziura.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colItemID, Me.colItemName, Me.colItemQty, Me.colItemPrice, Me.colItemTotal})
        Me.DataGridViewPerziura.Location = New System.Drawing.Point(8, 95)
        Me.DataGridViewPerziura.Name = "DataGridViewPerziura"
        Me.DataGridViewPerziura.Size = New System.Drawing.Size(922, 296)
        Me.DataGridViewPerziura.TabIndex = 0
        '
        'colItemID
        '
        Me.colItemID.HeaderText = "ID"
        Me.colItemID.Name = "colItemID"
        Me.colItemID.Width = 50
        '
        'colItemName
        '
        Me.colItemName.HeaderText = "Pavadinimas"
        Me.colItemName.Name = "colItemName"
        Me.colItemName.Width = 200
        '
        'colItemQty
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.colItemQty.DefaultCellStyle = DataGridViewCellStyle20
        Me.colItemQty.HeaderText = "Kiekis"
        Me.colItemQty.Name = "colItemQty"
        '
        'colItemPrice
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "C2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.colItemPrice.DefaultCellStyle = DataGridViewCellStyle21
        Me.colItemPrice.HeaderText = "Kaina"
        Me.colItemPrice.Name = "colItemPrice"
        '
        'colItemTotal
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "C2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.colItemTotal.DefaultCellStyle = DataGridViewCellStyle22
        Me.colItemTotal.HeaderText = "Suma"
        Me.colItemTotal.Name = "colItemTotal"
        '
        'TabPageSpausd
        '
        Me.TabPageSpausd.Controls.Add(Me.DataGridSpausdinti)
        Me.TabPageSpausd.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSpausd.Name = "TabPageSpausd"
        Me.TabPageSpausd.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSpausd.Size = New System.Drawing.Size(942, 483)
        Me.TabPageSpausd.TabIndex = 2
        Me.TabPageSpausd.Text = "Spausdinti"
        Me.TabPageSpausd.UseVisualStyleBackColor = True
        '
        'DataGridSpausdinti
        '
        Me.DataGridSpausdinti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridSpausdinti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colPavadinimas, Me.colAprasymas})
        Me.DataGridSpausdinti.Location = New System.Drawing.Point(8, 6)
        Me.DataGridSpausdinti.Name = "DataGridSpausdinti"
        Me.DataGridSpausdinti.Size = New System.Drawing.Size(922, 439)
        Me.DataGridSpausdinti.TabIndex = 0
        '
        'colProductID
        '
        Me.colProductID.HeaderText = "Produkto ID"
        Me.colProductID.Name = "colProductID"
        '
        'colPavadinimas
        '
        Me.colPavadinimas.HeaderText = "Pavadinimas"
        Me.colPavadinimas.Name = "colPavadinimas"
        Me.colPavadinimas.Width = 200
        '
        'colAprasymas
        '
        Me.colAprasymas.HeaderText = "Aprašymas"
        Me.colAprasymas.Name = "colAprasymas"
        Me.colAprasymas.Width = 400
        '
        'ContextMenuGeneruotiSask
        '
        Me.ContextMenuGeneruotiSask.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripGeneruotiVienaEil, Me.ToolStripGeneruotiVisasEil})
        Me.ContextMenuGeneruotiSask.Name = "ContextMenuGeneruotiSask"
        Me.ContextMenuGeneruotiSask.Size = New System.Drawing.Size(216, 48)
        '
        'ToolStripGeneruotiVienaEil
        '
        Me.ToolStripGeneruotiVienaEil.Name = "ToolStripGeneruotiVienaEil"
        Me.ToolStripGeneruotiVienaEil.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripGeneruotiVienaEil.Text = "Detalizacija vienoje eilutėje"
        '
        'ToolStripGeneruotiVisasEil
        '
        Me.ToolStripGeneruotiVisasEil.Name = "ToolStripGeneruotiVisasEil"
        Me.ToolStripGeneruotiVisasEil.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripGeneruotiVisasEil.Text = "Pilna detalizacija"
        '
        'Uzsakymai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 509)
        Me.Controls.Add(Me.TabControlUzsakymai)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Uzsakymai"
        Me.Text = "Užsakymai"
        CType(Me.DataGridViewUzsakymai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlUzsakymai.ResumeLayout(False)
        Me.TabPageUzsakymai.ResumeLayout(False)
        Me.TabPagePerziura.ResumeLayout(False)
        Me.TabPagePerziura.PerformLayout()
        CType(Me.DataGridViewPerziura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSpausd.ResumeLayout(False)
        CType(Me.DataGridSpausdinti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGeneruotiSask.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewUzsakymai As DataGridView
    Friend WithEvents BtnUzkrautiUzsakymus As Button
    Friend WithEvents BtnPerziureti As Button
    Friend WithEvents ListBoxUzsakymuSkaicius As ListBox
    Friend WithEvents TabControlUzsakymai As TabControl
    Friend WithEvents TabPageUzsakymai As TabPage
    Friend WithEvents TabPagePerziura As TabPage
    Friend WithEvents DataGridViewPerziura As DataGridView
    Friend WithEvents TxtElpastas As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtTelefonas As TextBox
    Friend WithEvents TxtUzsakovas As TextBox
    Friend WithEvents TxtUzsakymoID As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtPristatymoKaina As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtPristatymoBudas As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtBendraSuma As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtPristatymoAdresas As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents BtnIsankstineUzsakymui As Button
    Friend WithEvents BtnGriztiISarasa As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtTarpineSuma As TextBox
    Friend WithEvents TxtVisoKiekis As TextBox
    Friend WithEvents colItemID As DataGridViewTextBoxColumn
    Friend WithEvents colItemName As DataGridViewTextBoxColumn
    Friend WithEvents colItemQty As DataGridViewTextBoxColumn
    Friend WithEvents colItemPrice As DataGridViewTextBoxColumn
    Friend WithEvents colItemTotal As DataGridViewTextBoxColumn
    Friend WithEvents TxtUzsakymoStatusas As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colData As DataGridViewTextBoxColumn
    Friend WithEvents colStatusas As DataGridViewTextBoxColumn
    Friend WithEvents colUzsakovas As DataGridViewTextBoxColumn
    Friend WithEvents colTelefonas As DataGridViewTextBoxColumn
    Friend WithEvents colEmail As DataGridViewTextBoxColumn
    Friend WithEvents colSuma As DataGridViewTextBoxColumn
    Friend WithEvents colPristatymoAdresas As DataGridViewTextBoxColumn
    Friend WithEvents TxtUzsakymoData As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ContextMenuGeneruotiSask As ContextMenuStrip
    Friend WithEvents ToolStripGeneruotiVienaEil As ToolStripMenuItem
    Friend WithEvents ToolStripGeneruotiVisasEil As ToolStripMenuItem
    Friend WithEvents BtnSpausdintiEtiketes As Button
    Friend WithEvents TabPageSpausd As TabPage
    Friend WithEvents DataGridSpausdinti As DataGridView
    Friend WithEvents colProductID As DataGridViewTextBoxColumn
    Friend WithEvents colPavadinimas As DataGridViewTextBoxColumn
    Friend WithEvents colAprasymas As DataGridViewTextBoxColumn
End Class
