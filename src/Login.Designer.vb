<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Login))
        Me.lstImones = New System.Windows.Forms.ListBox()
        Me.btnNaujaImone = New System.Windows.Forms.Button()
        Me.btnPasirinkti = New System.Windows.Forms.Button()
        Me.pasirinktiDbFailaDialog = New System.Windows.Forms.OpenFileDialog()
        Me.lstIDs = New System.Windows.Forms.ListBox()
        Me.BtnDaugiau = New System.Windows.Forms.Button()
        Me.ContextDaugiau = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripDaugiauIstrinti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDaugiauPasirinktiDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextDaugiau.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstImones
        '
        Me.lstImones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstImones.FormattingEnabled = True
        Me.lstImones.Location = New System.Drawing.Point(12, 12)
        Me.lstImones.Name = "lstImones"
        Me.lstImones.Size = New System.Drawing.Size(414, 303)
        Me.lstImones.TabIndex = 0
        '
        'btnNaujaImone
        '
        Me.btnNaujaImone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNaujaImone.Location = New System.Drawing.Point(208, 321)
        Me.btnNaujaImone.Name = "btnNaujaImone"
        Me.btnNaujaImone.Size = New System.Drawing.Size(106, 35)
        Me.btnNaujaImone.TabIndex = 2
        Me.btnNaujaImone.Text = "&Nauja įmonė"
        Me.btnNaujaImone.UseVisualStyleBackColor = True
        '
        'btnPasirinkti
        '
        Me.btnPasirinkti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPasirinkti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.btnPasirinkti.Location = New System.Drawing.Point(320, 321)
        Me.btnPasirinkti.Name = "btnPasirinkti"
        Me.btnPasirinkti.Size = New System.Drawing.Size(106, 35)
        Me.btnPasirinkti.TabIndex = 1
        Me.btnPasirinkti.Text = "&Pasirinkti"
        Me.btnPasirinkti.UseVisualStyleBackColor = True
        '
        'pasirinktiDbFailaDialog
        '
        Me.pasirinktiDbFailaDialog.CheckFileExists = False
        Me.pasirinktiDbFailaDialog.FileName = "OpenFileDialog1"
        '
        'lstIDs
        '
        Me.lstIDs.FormattingEnabled = True
        Me.lstIDs.Location = New System.Drawing.Point(224, 101)
        Me.lstIDs.Name = "lstIDs"
        Me.lstIDs.Size = New System.Drawing.Size(120, 95)
        Me.lstIDs.TabIndex = 3
        Me.lstIDs.Visible = False
        '
        'BtnDaugiau
        '
        Me.BtnDaugiau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDaugiau.Location = New System.Drawing.Point(12, 321)
        Me.BtnDaugiau.Name = "BtnDaugiau"
        Me.BtnDaugiau.Size = New System.Drawing.Size(106, 35)
        Me.BtnDaugiau.TabIndex = 4
        Me.BtnDaugiau.Text = "&Administravimas >>"
        Me.BtnDaugiau.UseVisualStyleBackColor = True
        '
        'ContextDaugiau
        '
        Me.ContextDaugiau.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDaugiauIstrinti, Me.ToolStripDaugiauPasirinktiDB})
        Me.ContextDaugiau.Name = "ContextDaugiau"
        Me.ContextDaugiau.Size = New System.Drawing.Size(257, 48)
        '
        'ToolStripDaugiauIstrinti
        '
        Me.ToolStripDaugiauIstrinti.Name = "ToolStripDaugiauIstrinti"
        Me.ToolStripDaugiauIstrinti.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripDaugiauIstrinti.Text = "Ištrinti pasirinktą įmonę"
        '
        'ToolStripDaugiauPasirinktiDB
        '
        Me.ToolStripDaugiauPasirinktiDB.Name = "ToolStripDaugiauPasirinktiDB"
        Me.ToolStripDaugiauPasirinktiDB.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripDaugiauPasirinktiDB.Text = "Pasirinkti kitą duomenų bazės failą"
        '
        'Login
        '
        Me.AcceptButton = Me.btnPasirinkti
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 368)
        Me.Controls.Add(Me.BtnDaugiau)
        Me.Controls.Add(Me.btnPasirinkti)
        Me.Controls.Add(Me.btnNaujaImone)
        Me.Controls.Add(Me.lstImones)
        Me.Controls.Add(Me.lstIDs)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Įmonės pasirinkimas"
        Me.ContextDaugiau.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstImones As System.Windows.Forms.ListBox
    Friend WithEvents btnNaujaImone As System.Windows.Forms.Button
    Friend WithEvents btnPasirinkti As System.Windows.Forms.Button
    Friend WithEvents pasirinktiDbFailaDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lstIDs As System.Windows.Forms.ListBox
    Friend WithEvents BtnDaugiau As Button
    Friend WithEvents ContextDaugiau As ContextMenuStrip
    Friend WithEvents ToolStripDaugiauIstrinti As ToolStripMenuItem
    Friend WithEvents ToolStripDaugiauPasirinktiDB As ToolStripMenuItem
End Class
