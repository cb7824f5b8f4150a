<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PvmNustatymai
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PvmNustatymai))
        Me.datagridPVM = New System.Windows.Forms.DataGridView()
        Me.colKodas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAprasymas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTarifas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAtvirkstinis = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSpausdinti = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colGaliojaNuo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGaliojaIki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnGerai = New System.Windows.Forms.Button()
        Me.btnAtsaukti = New System.Windows.Forms.Button()
        CType(Me.datagridPVM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'datagridPVM
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagridPVM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.datagridPVM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridPVM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colKodas, Me.colAprasymas, Me.colTarifas, Me.colAtvirkstinis, Me.colSpausdinti, Me.colGaliojaNuo, Me.colGaliojaIki})
        Me.datagridPVM.Location = New System.Drawing.Point(12, 12)
        Me.datagridPVM.Name = "datagridPVM"
        Me.datagridPVM.Size = New System.Drawing.Size(937, 387)
        Me.datagridPVM.TabIndex = 0
        '
        'colKodas
        '
        Me.colKodas.HeaderText = "PVM kodas"
        Me.colKodas.Name = "colKodas"
        Me.colKodas.Width = 60
        '
        'colAprasymas
        '
        Me.colAprasymas.HeaderText = "Aprašymas"
        Me.colAprasymas.Name = "colAprasymas"
        Me.colAprasymas.Width = 430
        '
        'colTarifas
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N2"
        Me.colTarifas.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTarifas.HeaderText = "Tarifas %"
        Me.colTarifas.Name = "colTarifas"
        Me.colTarifas.Width = 50
        '
        'colAtvirkstinis
        '
        Me.colAtvirkstinis.HeaderText = "Atvirkštinis apmokestinimas"
        Me.colAtvirkstinis.Name = "colAtvirkstinis"
        Me.colAtvirkstinis.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAtvirkstinis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colAtvirkstinis.Width = 88
        '
        'colSpausdinti
        '
        Me.colSpausdinti.HeaderText = "Ar spausdinti aprašymą pastabose"
        Me.colSpausdinti.Name = "colSpausdinti"
        Me.colSpausdinti.Width = 60
        '
        'colGaliojaNuo
        '
        Me.colGaliojaNuo.HeaderText = "Galioja nuo"
        Me.colGaliojaNuo.Name = "colGaliojaNuo"
        '
        'colGaliojaIki
        '
        Me.colGaliojaIki.HeaderText = "Galioja iki"
        Me.colGaliojaIki.Name = "colGaliojaIki"
        '
        'btnGerai
        '
        Me.btnGerai.Location = New System.Drawing.Point(702, 405)
        Me.btnGerai.Name = "btnGerai"
        Me.btnGerai.Size = New System.Drawing.Size(75, 23)
        Me.btnGerai.TabIndex = 1
        Me.btnGerai.Text = "Gerai"
        Me.btnGerai.UseVisualStyleBackColor = True
        '
        'btnAtsaukti
        '
        Me.btnAtsaukti.Location = New System.Drawing.Point(783, 405)
        Me.btnAtsaukti.Name = "btnAtsaukti"
        Me.btnAtsaukti.Size = New System.Drawing.Size(75, 23)
        Me.btnAtsaukti.TabIndex = 2
        Me.btnAtsaukti.Text = "Atšaukti"
        Me.btnAtsaukti.UseVisualStyleBackColor = True
        '
        'PvmNustatymai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 440)
        Me.Controls.Add(Me.btnAtsaukti)
        Me.Controls.Add(Me.btnGerai)
        Me.Controls.Add(Me.datagridPVM)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PvmNustatymai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PVM nustatymai"
        CType(Me.datagridPVM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents datagridPVM As DataGridView
    Friend WithEvents btnGerai As Button
    Friend WithEvents btnAtsaukti As Button
    Friend WithEvents colKodas As DataGridViewTextBoxColumn
    Friend WithEvents colAprasymas As DataGridViewTextBoxColumn
    Friend WithEvents colTarifas As DataGridViewTextBoxColumn
    Friend WithEvents colAtvirkstinis As DataGridViewCheckBoxColumn
    Friend WithEvents colSpausdinti As DataGridViewCheckBoxColumn
    Friend WithEvents colGaliojaNuo As DataGridViewTextBoxColumn
    Friend WithEvents colGaliojaIki As DataGridViewTextBoxColumn
End Class
