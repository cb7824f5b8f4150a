<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registracija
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registracija))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtRegistratoriausEmail = New System.Windows.Forms.TextBox()
        Me.BtnRegistruoti = New System.Windows.Forms.Button()
        Me.BtnPirkti = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtRaktas = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "El. paštas"
        '
        'TxtRegistratoriausEmail
        '
        Me.TxtRegistratoriausEmail.Location = New System.Drawing.Point(135, 34)
        Me.TxtRegistratoriausEmail.Name = "TxtRegistratoriausEmail"
        Me.TxtRegistratoriausEmail.Size = New System.Drawing.Size(403, 20)
        Me.TxtRegistratoriausEmail.TabIndex = 1
        '
        'BtnRegistruoti
        '
        Me.BtnRegistruoti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRegistruoti.Location = New System.Drawing.Point(464, 86)
        Me.BtnRegistruoti.Name = "BtnRegistruoti"
        Me.BtnRegistruoti.Size = New System.Drawing.Size(75, 23)
        Me.BtnRegistruoti.TabIndex = 3
        Me.BtnRegistruoti.Text = "Registruoti"
        Me.BtnRegistruoti.UseVisualStyleBackColor = True
        '
        'BtnPirkti
        '
        Me.BtnPirkti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPirkti.Location = New System.Drawing.Point(383, 86)
        Me.BtnPirkti.Name = "BtnPirkti"
        Me.BtnPirkti.Size = New System.Drawing.Size(75, 23)
        Me.BtnPirkti.TabIndex = 4
        Me.BtnPirkti.Text = "Pirkti"
        Me.BtnPirkti.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Licencijos raktas"
        '
        'TxtRaktas
        '
        Me.TxtRaktas.Location = New System.Drawing.Point(135, 60)
        Me.TxtRaktas.Name = "TxtRaktas"
        Me.TxtRaktas.Size = New System.Drawing.Size(403, 20)
        Me.TxtRaktas.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Įveskite gautus registracijos duomenis:"
        '
        'Registracija
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 121)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtRaktas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnPirkti)
        Me.Controls.Add(Me.BtnRegistruoti)
        Me.Controls.Add(Me.TxtRegistratoriausEmail)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Registracija"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registracija"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtRegistratoriausEmail As TextBox
    Friend WithEvents BtnRegistruoti As Button
    Friend WithEvents BtnPirkti As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtRaktas As TextBox
    Friend WithEvents Label1 As Label
End Class
