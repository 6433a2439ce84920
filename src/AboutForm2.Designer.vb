<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm2
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.ProductLabel = New System.Windows.Forms.Label
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.CompanyLabel = New System.Windows.Forms.Label
        Me.WebsiteLabel = New System.Windows.Forms.Label
        Me.EulaTextBox = New EulaRichTextBox
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = Resources2.GetIcon48X()
        Me.LogoPictureBox.Location = New System.Drawing.Point(12, 12)
        Me.LogoPictureBox.Name = "pbLOGO"
        Me.LogoPictureBox.Size = New System.Drawing.Size(300, 65)
        Me.LogoPictureBox.TabIndex = 96
        Me.LogoPictureBox.TabStop = False
        '
        'VersionLabel
        '
        Me.VersionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.Location = New System.Drawing.Point(12, 80)
        Me.VersionLabel.Name = "lbVERSION"
        Me.VersionLabel.Size = New System.Drawing.Size(42, 19)
        Me.VersionLabel.TabIndex = 95
        Me.VersionLabel.Text = "VERS"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtitleLabel.Location = New System.Drawing.Point(119, 129)
        Me.SubtitleLabel.Name = "Label3"
        Me.SubtitleLabel.Size = New System.Drawing.Size(86, 19)
        Me.SubtitleLabel.TabIndex = 94
        Me.SubtitleLabel.Text = "developed by"
        '
        'ProductLabel
        '
        Me.ProductLabel.AutoSize = True
        Me.ProductLabel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ProductLabel.Location = New System.Drawing.Point(65, 110)
        Me.ProductLabel.Name = "Label1"
        Me.ProductLabel.Size = New System.Drawing.Size(194, 19)
        Me.ProductLabel.TabIndex = 97
        Me.ProductLabel.Text = "www.pelnodor.com"
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.Location = New System.Drawing.Point(12, 388)
        Me.CopyrightLabel.Name = "lb"
        Me.CopyrightLabel.Size = New System.Drawing.Size(185, 13)
        Me.CopyrightLabel.TabIndex = 99
        Me.CopyrightLabel.Text = "version 2014.8.0.X - NorreMex srl."
        '
        'CompanyLabel
        '
        Me.CompanyLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CompanyLabel.AutoSize = True
        Me.CompanyLabel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyLabel.Location = New System.Drawing.Point(220, 80)
        Me.CompanyLabel.Name = "Label2"
        Me.CompanyLabel.Size = New System.Drawing.Size(92, 19)
        Me.CompanyLabel.TabIndex = 100
        Me.CompanyLabel.Text = "powered with"
        Me.CompanyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WebsiteLabel
        '
        Me.WebsiteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WebsiteLabel.AutoSize = True
        Me.WebsiteLabel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebsiteLabel.Location = New System.Drawing.Point(74, 148)
        Me.WebsiteLabel.Name = "lbWEBSITE"
        Me.WebsiteLabel.Size = New System.Drawing.Size(176, 19)
        Me.WebsiteLabel.TabIndex = 101
        Me.WebsiteLabel.Text = "www.gantt.norremex.com"
        '
        'EulaTextBox
        '
        Me.EulaTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EulaTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.EulaTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EulaTextBox.Location = New System.Drawing.Point(12, 181)
        Me.EulaTextBox.Name = "rtbEULA"
        Me.EulaTextBox.ReadOnly = True
        Me.EulaTextBox.Size = New System.Drawing.Size(300, 204)
        Me.EulaTextBox.TabIndex = 98
        Me.EulaTextBox.Text = String.Empty
        '
        'AboutForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(324, 406)
        Me.Controls.Add(Me.WebsiteLabel)
        Me.Controls.Add(Me.CompanyLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.EulaTextBox)
        Me.Controls.Add(Me.ProductLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.SubtitleLabel)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_ABOUT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ABOUT"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents ProductLabel As System.Windows.Forms.Label
    Friend WithEvents EulaTextBox As EulaRichTextBox
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents CompanyLabel As System.Windows.Forms.Label
    Friend WithEvents WebsiteLabel As System.Windows.Forms.Label
End Class
