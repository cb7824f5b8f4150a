<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Serijos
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Serijos))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnIssaugotiSerijas = New System.Windows.Forms.Button()
        Me.btnAtsaukti = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.colBeSerijos = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colNumerioIlgis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSerija = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSerijosAprasymas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNaudotiIsankstinem = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colNaudotiAtvirkstiniam = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colNaudotiTikKreditinems = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBeSerijos, Me.colNumerioIlgis, Me.colSerija, Me.colSerijosAprasymas, Me.colNaudotiIsankstinem, Me.colNaudotiAtvirkstiniam, Me.colNaudotiTikKreditinems})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(704, 361)
        Me.DataGridView1.TabIndex = 0
        '
        'btnIssaugotiSerijas
        '
        Me.btnIssaugotiSerijas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIssaugotiSerijas.Location = New System.Drawing.Point(641, 384)
        Me.btnIssaugotiSerijas.Name = "btnIssaugotiSerijas"
        Me.btnIssaugotiSerijas.Size = New System.Drawing.Size(75, 23)
        Me.btnIssaugotiSerijas.TabIndex = 1
        Me.btnIssaugotiSerijas.Text = "Išsaugoti"
        Me.btnIssaugotiSerijas.UseVisualStyleBackColor = True
        '
        'btnAtsaukti
        '
        Me.btnAtsaukti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAtsaukti.Location = New System.Drawing.Point(560, 384)
        Me.btnAtsaukti.Name = "btnAtsaukti"
        Me.btnAtsaukti.Size = New System.Drawing.Size(75, 23)
        Me.btnAtsaukti.TabIndex = 2
        Me.btnAtsaukti.Text = "Uždaryti"
        Me.btnAtsaukti.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label1.Location = New System.Drawing.Point(12, 376)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(466, 31)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "-Be serijos pažymima tada, kai faktūros serija ir numeris susideda tik iš numerio" & Global.Microsoft.VisualBasic.ChrW(59) & vbCrLf &
    "-Numerio ilgis - skaičius, iki kurio bus papildomas faktūros numerio sk" &
    "aitmenų skaičius nuliais."
        '
        'colBeSerijos
        '
        Me.colBeSerijos.HeaderText = "Be serijos (tik skaitmenys)"
        Me.colBeSerijos.Name = "colBeSerijos"
        Me.colBeSerijos.Width = 90
        '
        'colNumerioIlgis
        '
        DataGridViewCellStyle1.Format = "N0"
        Me.colNumerioIlgis.DefaultCellStyle = DataGridViewCellStyle1
        Me.colNumerioIlgis.HeaderText = "Numerio ilgis"
        Me.colNumerioIlgis.Name = "colNumerioIlgis"
        Me.colNumerioIlgis.Width = 60
        '
        'colSerija
        '
        Me.colSerija.HeaderText = "Serija"
        Me.colSerija.Name = "colSerija"
        Me.colSerija.Width = 60
        '
        'colSerijosAprasymas
        '
        Me.colSerijosAprasymas.HeaderText = "Aprašymas"
        Me.colSerijosAprasymas.Name = "colSerijosAprasymas"
        Me.colSerijosAprasymas.Width = 150
        '
        'colNaudotiIsankstinem
        '
        Me.colNaudotiIsankstinem.HeaderText = "Naudoti TIK išankstinėms sąskaitoms"
        Me.colNaudotiIsankstinem.Name = "colNaudotiIsankstinem"
        Me.colNaudotiIsankstinem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNaudotiIsankstinem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colNaudotiAtvirkstiniam
        '
        Me.colNaudotiAtvirkstiniam.HeaderText = "Naudoti TIK sąskaitoms su atvirkštiniu PVM"
        Me.colNaudotiAtvirkstiniam.Name = "colNaudotiAtvirkstiniam"
        Me.colNaudotiAtvirkstiniam.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNaudotiAtvirkstiniam.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colNaudotiTikKreditinems
        '
        Me.colNaudotiTikKreditinems.HeaderText = "Naudoti TIK kreditinėms sąskaitoms"
        Me.colNaudotiTikKreditinems.Name = "colNaudotiTikKreditinems"
        '
        'Serijos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 419)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAtsaukti)
        Me.Controls.Add(Me.btnIssaugotiSerijas)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Serijos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Serijos"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnIssaugotiSerijas As Button
    Friend WithEvents btnAtsaukti As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents colBeSerijos As DataGridViewCheckBoxColumn
    Friend WithEvents colNumerioIlgis As DataGridViewTextBoxColumn
    Friend WithEvents colSerija As DataGridViewTextBoxColumn
    Friend WithEvents colSerijosAprasymas As DataGridViewTextBoxColumn
    Friend WithEvents colNaudotiIsankstinem As DataGridViewCheckBoxColumn
    Friend WithEvents colNaudotiAtvirkstiniam As DataGridViewCheckBoxColumn
    Friend WithEvents colNaudotiTikKreditinems As DataGridViewCheckBoxColumn
End Class
