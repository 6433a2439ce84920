<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResourceEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ResourceEditor))
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CurrencyLabel = New System.Windows.Forms.Label()
        Me.CostLabel = New System.Windows.Forms.Label()
        Me.ColorLabel = New System.Windows.Forms.Label()
        Me.ColorPanel = New System.Windows.Forms.Panel()
        Me.ResourceNameTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.CostBox = New CostTextBox()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CloseButton
        '
        Me.CloseButton.FlatAppearance.BorderSize = 0
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButton.Image = CType(resources.GetObject("btCLOSE.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(12, 12)
        Me.CloseButton.Name = "btCLOSE"
        Me.CloseButton.Size = New System.Drawing.Size(34, 34)
        Me.CloseButton.TabIndex = 5
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.TitleLabel.Location = New System.Drawing.Point(52, 18)
        Me.TitleLabel.Name = "lbTITLE"
        Me.TitleLabel.Size = New System.Drawing.Size(81, 23)
        Me.TitleLabel.TabIndex = 97
        Me.TitleLabel.Text = "RESOURCE"
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.FlatAppearance.BorderSize = 0
        Me.OkButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OkButton.Image = CType(resources.GetObject("btOK.Image"), System.Drawing.Image)
        Me.OkButton.Location = New System.Drawing.Point(451, 12)
        Me.OkButton.Name = "btOK"
        Me.OkButton.Size = New System.Drawing.Size(34, 34)
        Me.OkButton.TabIndex = 4
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CurrencyLabel
        '
        Me.CurrencyLabel.AutoSize = True
        Me.CurrencyLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrencyLabel.Location = New System.Drawing.Point(135, 128)
        Me.CurrencyLabel.Name = "Label3"
        Me.CurrencyLabel.Size = New System.Drawing.Size(36, 15)
        Me.CurrencyLabel.TabIndex = 113
        Me.CurrencyLabel.Text = "COST"
        '
        'CostLabel
        '
        Me.CostLabel.AutoSize = True
        Me.CostLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CostLabel.Location = New System.Drawing.Point(46, 128)
        Me.CostLabel.Name = "Label2"
        Me.CostLabel.Size = New System.Drawing.Size(31, 15)
        Me.CostLabel.TabIndex = 112
        Me.CostLabel.Text = "UNIT"
        '
        'ColorLabel
        '
        Me.ColorLabel.AutoSize = True
        Me.ColorLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorLabel.Location = New System.Drawing.Point(40, 99)
        Me.ColorLabel.Name = "Label1"
        Me.ColorLabel.Size = New System.Drawing.Size(37, 15)
        Me.ColorLabel.TabIndex = 111
        Me.ColorLabel.Text = "COLOR"
        '
        'ColorPanel
        '
        Me.ColorPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorPanel.ForeColor = System.Drawing.Color.Black
        Me.ColorPanel.Location = New System.Drawing.Point(83, 95)
        Me.ColorPanel.Name = "pnlCOLOR"
        Me.ColorPanel.Size = New System.Drawing.Size(46, 23)
        Me.ColorPanel.TabIndex = 1
        '
        'ResourceNameTextBox
        '
        Me.ResourceNameTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResourceNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResourceNameTextBox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResourceNameTextBox.Location = New System.Drawing.Point(83, 62)
        Me.ResourceNameTextBox.Name = "tbRESOURCE"
        Me.ResourceNameTextBox.Size = New System.Drawing.Size(402, 27)
        Me.ResourceNameTextBox.TabIndex = 0
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.Location = New System.Drawing.Point(20, 68)
        Me.NameLabel.Name = "Label9"
        Me.NameLabel.Size = New System.Drawing.Size(57, 15)
        Me.NameLabel.TabIndex = 110
        Me.NameLabel.Text = "RESOURCE"
        '
        'CostBox
        '
        Me.CostBox.Allows_Null = False
        Me.CostBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CostBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CostBox.Location = New System.Drawing.Point(83, 124)
        Me.CostBox.Name = "tbCOST"
        Me.CostBox.Size = New System.Drawing.Size(46, 23)
        Me.CostBox.TabIndex = 2
        '
        'NoteTextBox
        '
        Me.NoteTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteTextBox.Location = New System.Drawing.Point(83, 153)
        Me.NoteTextBox.Multiline = True
        Me.NoteTextBox.Name = "tbNOTE"
        Me.NoteTextBox.Size = New System.Drawing.Size(402, 128)
        Me.NoteTextBox.TabIndex = 3
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(45, 155)
        Me.NoteLabel.Name = "Label6"
        Me.NoteLabel.Size = New System.Drawing.Size(32, 15)
        Me.NoteLabel.TabIndex = 131
        Me.NoteLabel.Text = "NOTE"
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.FlatAppearance.BorderSize = 0
        Me.DeleteButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeleteButton.Image = CType(resources.GetObject("btDEL.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(411, 12)
        Me.DeleteButton.Name = "btDEL"
        Me.DeleteButton.Size = New System.Drawing.Size(34, 34)
        Me.DeleteButton.TabIndex = 132
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'ResourceEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(497, 293)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.NoteTextBox)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.CostBox)
        Me.Controls.Add(Me.CurrencyLabel)
        Me.Controls.Add(Me.CostLabel)
        Me.Controls.Add(Me.ColorLabel)
        Me.Controls.Add(Me.ColorPanel)
        Me.Controls.Add(Me.ResourceNameTextBox)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "DETAILS_RESOURCE"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "DETAILS_RESOURCE"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CurrencyLabel As System.Windows.Forms.Label
    Friend WithEvents CostLabel As System.Windows.Forms.Label
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents ColorPanel As System.Windows.Forms.Panel
    Friend WithEvents ResourceNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents CostBox As CostTextBox
    Friend WithEvents NoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
End Class
