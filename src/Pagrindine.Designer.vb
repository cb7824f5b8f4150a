<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pagrindine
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pagrindine))
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PagrindinisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NustatymaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtnaujintiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrisijungtiPrieKitosĮmonėsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GavėjaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SąrašasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UžsakymaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SąrašasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FaktūrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SąrašasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerijosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PVMNustatymaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagalbaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VartotojoVadovasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TikrintiArYraAtnaujinimųToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistracijaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.naujausiosFakturosDataGrid = New System.Windows.Forms.DataGridView()
        Me.fakturosKontekstinisMeniu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuPerziureti = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRedaguoti = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuGeneruoti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApmokėtaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NaujaPagalPažymėtąToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.neapmoketosFakturosDataGrid = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.naujausiosFakturosDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fakturosKontekstinisMeniu.SuspendLayout()
        CType(Me.neapmoketosFakturosDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PagrindinisToolStripMenuItem, Me.GavėjaiToolStripMenuItem, Me.UžsakymaiToolStripMenuItem, Me.FaktūrosToolStripMenuItem, Me.PagalbaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(861, 24)
        Me.MenuStrip1.TabIndex = 24
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PagrindinisToolStripMenuItem
        '
        Me.PagrindinisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NustatymaiToolStripMenuItem, Me.AtnaujintiToolStripMenuItem, Me.PrisijungtiPrieKitosĮmonėsToolStripMenuItem})
        Me.PagrindinisToolStripMenuItem.Name = "PagrindinisToolStripMenuItem"
        Me.PagrindinisToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.PagrindinisToolStripMenuItem.Text = "Pagrindinis"
        '
        'NustatymaiToolStripMenuItem
        '
        Me.NustatymaiToolStripMenuItem.Name = "NustatymaiToolStripMenuItem"
        Me.NustatymaiToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.NustatymaiToolStripMenuItem.Text = "Nustatymai"
        '
        'AtnaujintiToolStripMenuItem
        '
        Me.AtnaujintiToolStripMenuItem.Name = "AtnaujintiToolStripMenuItem"
        Me.AtnaujintiToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AtnaujintiToolStripMenuItem.Text = "Atnaujinti faktūrų sąrašą"
        '
        'PrisijungtiPrieKitosĮmonėsToolStripMenuItem
        '
        Me.PrisijungtiPrieKitosĮmonėsToolStripMenuItem.Name = "PrisijungtiPrieKitosĮmonėsToolStripMenuItem"
        Me.PrisijungtiPrieKitosĮmonėsToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.PrisijungtiPrieKitosĮmonėsToolStripMenuItem.Text = "Prisijungti prie kitos įmonės"
        '
        'GavėjaiToolStripMenuItem
        '
        Me.GavėjaiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SąrašasToolStripMenuItem})
        Me.GavėjaiToolStripMenuItem.Name = "GavėjaiToolStripMenuItem"
        Me.GavėjaiToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.GavėjaiToolStripMenuItem.Text = "Pirkėjai"
        '
        'SąrašasToolStripMenuItem
        '
        Me.SąrašasToolStripMenuItem.Name = "SąrašasToolStripMenuItem"
        Me.SąrašasToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.SąrašasToolStripMenuItem.Text = "Sąrašas"
        '
        'UžsakymaiToolStripMenuItem
        '
        Me.UžsakymaiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SąrašasToolStripMenuItem2})
        Me.UžsakymaiToolStripMenuItem.Name = "UžsakymaiToolStripMenuItem"
        Me.UžsakymaiToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.UžsakymaiToolStripMenuItem.Text = "&Užsakymai"
        '
        'SąrašasToolStripMenuItem2
        '
        Me.SąrašasToolStripMenuItem2.Name = "SąrašasToolStripMenuItem2"
        Me.SąrašasToolStripMenuItem2.Size = New System.Drawing.Size(112, 22)
        Me.SąrašasToolStripMenuItem2.Text = "&Sąrašas"
        '
        'FaktūrosToolStripMenuItem
        '
        Me.FaktūrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SąrašasToolStripMenuItem1, Me.SerijosToolStripMenuItem, Me.PVMNustatymaiToolStripMenuItem})
        Me.FaktūrosToolStripMenuItem.Name = "FaktūrosToolStripMenuItem"
        Me.FaktūrosToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.FaktūrosToolStripMenuItem.Text = "Faktūros"
        '
        'SąrašasToolStripMenuItem1
        '
        Me.SąrašasToolStripMenuItem1.Name = "SąrašasToolStripMenuItem1"
        Me.SąrašasToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.SąrašasToolStripMenuItem1.Text = "Sąrašas"
        '
        'SerijosToolStripMenuItem
        '
        Me.SerijosToolStripMenuItem.Name = "SerijosToolStripMenuItem"
        Me.SerijosToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SerijosToolStripMenuItem.Text = "Serijos"
        '
        'PVMNustatymaiToolStripMenuItem
        '
        Me.PVMNustatymaiToolStripMenuItem.Name = "PVMNustatymaiToolStripMenuItem"
        Me.PVMNustatymaiToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.PVMNustatymaiToolStripMenuItem.Text = "PVM nustatymai"
        '
        'PagalbaToolStripMenuItem
        '
        Me.PagalbaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApieToolStripMenuItem, Me.VartotojoVadovasToolStripMenuItem, Me.TikrintiArYraAtnaujinimųToolStripMenuItem, Me.RegistracijaToolStripMenuItem})
        Me.PagalbaToolStripMenuItem.Name = "PagalbaToolStripMenuItem"
        Me.PagalbaToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.PagalbaToolStripMenuItem.Text = "Pagalba"
        '
        'ApieToolStripMenuItem
        '
        Me.ApieToolStripMenuItem.Name = "ApieToolStripMenuItem"
        Me.ApieToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ApieToolStripMenuItem.Text = "Apie"
        '
        'VartotojoVadovasToolStripMenuItem
        '
        Me.VartotojoVadovasToolStripMenuItem.Name = "VartotojoVadovasToolStripMenuItem"
        Me.VartotojoVadovasToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.VartotojoVadovasToolStripMenuItem.Text = "Vartotojo vadovas"
        Me.VartotojoVadovasToolStripMenuItem.Visible = False
        '
        'TikrintiArYraAtnaujinimųToolStripMenuItem
        '
        Me.TikrintiArYraAtnaujinimųToolStripMenuItem.Name = "TikrintiArYraAtnaujinimųToolStripMenuItem"
        Me.TikrintiArYraAtnaujinimųToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.TikrintiArYraAtnaujinimųToolStripMenuItem.Text = "Tikrinti ar yra atnaujinimų"
        Me.TikrintiArYraAtnaujinimųToolStripMenuItem.Visible = False
        '
        'RegistracijaToolStripMenuItem
        '
        Me.RegistracijaToolStripMenuItem.Name = "RegistracijaToolStripMenuItem"
        Me.RegistracijaToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.RegistracijaToolStripMenuItem.Text = "Registracija"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.naujausiosFakturosDataGrid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.neapmoketosFakturosDataGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(861, 620)
        Me.SplitContainer1.SplitterDistance = 302
        Me.SplitContainer1.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Paskutinės išrašytos faktūros"
        '
        'naujausiosFakturosDataGrid
        '
        Me.naujausiosFakturosDataGrid.AllowUserToAddRows = False
        Me.naujausiosFakturosDataGrid.AllowUserToDeleteRows = False
        Me.naujausiosFakturosDataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.naujausiosFakturosDataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.naujausiosFakturosDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.naujausiosFakturosDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.naujausiosFakturosDataGrid.ContextMenuStrip = Me.fakturosKontekstinisMeniu
        Me.naujausiosFakturosDataGrid.Location = New System.Drawing.Point(0, 41)
        Me.naujausiosFakturosDataGrid.MultiSelect = False
        Me.naujausiosFakturosDataGrid.Name = "naujausiosFakturosDataGrid"
        Me.naujausiosFakturosDataGrid.ReadOnly = True
        Me.naujausiosFakturosDataGrid.RowHeadersWidth = 51
        Me.naujausiosFakturosDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.naujausiosFakturosDataGrid.Size = New System.Drawing.Size(861, 249)
        Me.naujausiosFakturosDataGrid.TabIndex = 0
        '
        'fakturosKontekstinisMeniu
        '
        Me.fakturosKontekstinisMeniu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.fakturosKontekstinisMeniu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuPerziureti, Me.menuRedaguoti, Me.menuGeneruoti, Me.ApmokėtaToolStripMenuItem, Me.NaujaPagalPažymėtąToolStripMenuItem})
        Me.fakturosKontekstinisMeniu.Name = "fakturosKontekstinisMeniu"
        Me.fakturosKontekstinisMeniu.Size = New System.Drawing.Size(192, 114)
        '
        'menuPerziureti
        '
        Me.menuPerziureti.Name = "menuPerziureti"
        Me.menuPerziureti.Size = New System.Drawing.Size(191, 22)
        Me.menuPerziureti.Text = "Peržiūrėti"
        '
        'menuRedaguoti
        '
        Me.menuRedaguoti.Name = "menuRedaguoti"
        Me.menuRedaguoti.Size = New System.Drawing.Size(191, 22)
        Me.menuRedaguoti.Text = "Redaguoti"
        '
        'menuGeneruoti
        '
        Me.menuGeneruoti.Name = "menuGeneruoti"
        Me.menuGeneruoti.Size = New System.Drawing.Size(191, 22)
        Me.menuGeneruoti.Text = "Generuoti PDF"
        '
        'ApmokėtaToolStripMenuItem
        '
        Me.ApmokėtaToolStripMenuItem.Name = "ApmokėtaToolStripMenuItem"
        Me.ApmokėtaToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ApmokėtaToolStripMenuItem.Text = "Apmokėta"
        '
        'NaujaPagalPažymėtąToolStripMenuItem
        '
        Me.NaujaPagalPažymėtąToolStripMenuItem.Name = "NaujaPagalPažymėtąToolStripMenuItem"
        Me.NaujaPagalPažymėtąToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.NaujaPagalPažymėtąToolStripMenuItem.Text = "Nauja pagal pažymėtą"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Neapmokėtos faktūros"
        '
        'neapmoketosFakturosDataGrid
        '
        Me.neapmoketosFakturosDataGrid.AllowUserToAddRows = False
        Me.neapmoketosFakturosDataGrid.AllowUserToDeleteRows = False
        Me.neapmoketosFakturosDataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.neapmoketosFakturosDataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.neapmoketosFakturosDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.neapmoketosFakturosDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.neapmoketosFakturosDataGrid.ContextMenuStrip = Me.fakturosKontekstinisMeniu
        Me.neapmoketosFakturosDataGrid.Location = New System.Drawing.Point(0, 33)
        Me.neapmoketosFakturosDataGrid.MultiSelect = False
        Me.neapmoketosFakturosDataGrid.Name = "neapmoketosFakturosDataGrid"
        Me.neapmoketosFakturosDataGrid.ReadOnly = True
        Me.neapmoketosFakturosDataGrid.RowHeadersWidth = 51
        Me.neapmoketosFakturosDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.neapmoketosFakturosDataGrid.Size = New System.Drawing.Size(861, 269)
        Me.neapmoketosFakturosDataGrid.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(861, 27)
        Me.ToolStrip1.TabIndex = 26
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(102, 24)
        Me.ToolStripButton1.Text = "Nauja faktūra"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(107, 24)
        Me.ToolStripButton2.Text = "Generuoti PDF"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(170, 24)
        Me.ToolStripButton3.Text = "Atidaryti faktūrų aplankalą"
        '
        'Pagrindine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(861, 644)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(720, 498)
        Me.Name = "Pagrindine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inviare"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.naujausiosFakturosDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fakturosKontekstinisMeniu.ResumeLayout(False)
        CType(Me.neapmoketosFakturosDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents PagrindinisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PagalbaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ApieToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NustatymaiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GavėjaiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SąrašasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FaktūrosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SąrašasToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents naujausiosFakturosDataGrid As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents neapmoketosFakturosDataGrid As DataGridView
    Friend WithEvents AtnaujintiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents VartotojoVadovasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents fakturosKontekstinisMeniu As ContextMenuStrip
    Friend WithEvents menuPerziureti As ToolStripMenuItem
    Friend WithEvents menuRedaguoti As ToolStripMenuItem
    Friend WithEvents menuGeneruoti As ToolStripMenuItem
    Friend WithEvents ApmokėtaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NaujaPagalPažymėtąToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TikrintiArYraAtnaujinimųToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents SerijosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PVMNustatymaiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrisijungtiPrieKitosĮmonėsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistracijaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UžsakymaiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SąrašasToolStripMenuItem2 As ToolStripMenuItem
End Class
