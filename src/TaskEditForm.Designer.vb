<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskEditForm
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskEditForm))
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.ProgressBar = New System.Windows.Forms.TrackBar()
        Me.ResourceLabel = New System.Windows.Forms.Label()
        Me.ResourceCombo = New System.Windows.Forms.ComboBox()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.MilestoneCheck = New System.Windows.Forms.CheckBox()
        Me.MilestoneLabel = New System.Windows.Forms.Label()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.EndDateCaption = New System.Windows.Forms.Label()
        Me.ProgressValueLabel = New System.Windows.Forms.Label()
        Me.ProgressCaption = New System.Windows.Forms.Label()
        Me.DurationUnitLabel = New System.Windows.Forms.Label()
        Me.DurationCaption = New System.Windows.Forms.Label()
        Me.StartDateCaption = New System.Windows.Forms.Label()
        Me.SubjectBox = New System.Windows.Forms.TextBox()
        Me.SubjectLabel = New System.Windows.Forms.Label()
        Me.ColorCaption = New System.Windows.Forms.Label()
        Me.ColorPanel = New System.Windows.Forms.Panel()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.DurationBox = New CostTextBox()
        Me.NoteBox = New System.Windows.Forms.TextBox()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.DeleteButton = New System.Windows.Forms.Button()
        CType(Me.ProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.CloseButton.TabIndex = 11
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.TitleLabel.Location = New System.Drawing.Point(52, 18)
        Me.TitleLabel.Name = "lbTITLE"
        Me.TitleLabel.Size = New System.Drawing.Size(45, 23)
        Me.TitleLabel.TabIndex = 103
        Me.TitleLabel.Text = "TASK"
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.FlatAppearance.BorderSize = 0
        Me.OkButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OkButton.Image = CType(resources.GetObject("btOK.Image"), System.Drawing.Image)
        Me.OkButton.Location = New System.Drawing.Point(507, 12)
        Me.OkButton.Name = "btOK"
        Me.OkButton.Size = New System.Drawing.Size(34, 34)
        Me.OkButton.TabIndex = 10
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'ProgressBar
        '
        Me.ProgressBar.LargeChange = 25
        Me.ProgressBar.Location = New System.Drawing.Point(98, 171)
        Me.ProgressBar.Maximum = 100
        Me.ProgressBar.Name = "tbPROGRESS"
        Me.ProgressBar.Size = New System.Drawing.Size(180, 45)
        Me.ProgressBar.SmallChange = 25
        Me.ProgressBar.TabIndex = 6
        Me.ProgressBar.TickFrequency = 25
        Me.ProgressBar.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'ResourceLabel
        '
        Me.ResourceLabel.AutoSize = True
        Me.ResourceLabel.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResourceLabel.Location = New System.Drawing.Point(35, 108)
        Me.ResourceLabel.Name = "Label5"
        Me.ResourceLabel.Size = New System.Drawing.Size(57, 15)
        Me.ResourceLabel.TabIndex = 123
        Me.ResourceLabel.Text = "Resource"
        '
        'ResourceCombo
        '
        Me.ResourceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ResourceCombo.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResourceCombo.FormattingEnabled = True
        Me.ResourceCombo.Location = New System.Drawing.Point(98, 105)
        Me.ResourceCombo.Name = "cbPERSON"
        Me.ResourceCombo.Size = New System.Drawing.Size(186, 23)
        Me.ResourceCombo.TabIndex = 1
        '
        'EndDatePicker
        '
        Me.EndDatePicker.Enabled = False
        Me.EndDatePicker.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EndDatePicker.Location = New System.Drawing.Point(443, 143)
        Me.EndDatePicker.Name = "dtpENDDATE"
        Me.EndDatePicker.Size = New System.Drawing.Size(98, 23)
        Me.EndDatePicker.TabIndex = 5
        '
        'MilestoneCheck
        '
        Me.MilestoneCheck.AutoSize = True
        Me.MilestoneCheck.Location = New System.Drawing.Point(98, 221)
        Me.MilestoneCheck.Name = "cbMILESTONE"
        Me.MilestoneCheck.Size = New System.Drawing.Size(15, 14)
        Me.MilestoneCheck.TabIndex = 7
        Me.MilestoneCheck.UseVisualStyleBackColor = True
        '
        'MilestoneLabel
        '
        Me.MilestoneLabel.AutoSize = True
        Me.MilestoneLabel.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MilestoneLabel.Location = New System.Drawing.Point(30, 221)
        Me.MilestoneLabel.Name = "Label4"
        Me.MilestoneLabel.Size = New System.Drawing.Size(62, 15)
        Me.MilestoneLabel.TabIndex = 122
        Me.MilestoneLabel.Text = "Milestone"
        '
        'StartDatePicker
        '
        Me.StartDatePicker.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.StartDatePicker.Location = New System.Drawing.Point(98, 142)
        Me.StartDatePicker.Name = "dtpSTARTDATE"
        Me.StartDatePicker.Size = New System.Drawing.Size(98, 23)
        Me.StartDatePicker.TabIndex = 3
        '
        'EndDateCaption
        '
        Me.EndDateCaption.AutoSize = True
        Me.EndDateCaption.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateCaption.Location = New System.Drawing.Point(382, 146)
        Me.EndDateCaption.Name = "Label3"
        Me.EndDateCaption.Size = New System.Drawing.Size(55, 15)
        Me.EndDateCaption.TabIndex = 121
        Me.EndDateCaption.Text = "End Date"
        '
        'ProgressValueLabel
        '
        Me.ProgressValueLabel.AutoSize = True
        Me.ProgressValueLabel.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressValueLabel.Location = New System.Drawing.Point(284, 185)
        Me.ProgressValueLabel.Name = "lbPROGRESS"
        Me.ProgressValueLabel.Size = New System.Drawing.Size(16, 15)
        Me.ProgressValueLabel.TabIndex = 120
        Me.ProgressValueLabel.Text = "0%"
        '
        'ProgressCaption
        '
        Me.ProgressCaption.AutoSize = True
        Me.ProgressCaption.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressCaption.Location = New System.Drawing.Point(25, 185)
        Me.ProgressCaption.Name = "Label2"
        Me.ProgressCaption.Size = New System.Drawing.Size(67, 15)
        Me.ProgressCaption.TabIndex = 119
        Me.ProgressCaption.Text = "Progress %"
        '
        'DurationUnitLabel
        '
        Me.DurationUnitLabel.AutoSize = True
        Me.DurationUnitLabel.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DurationUnitLabel.Location = New System.Drawing.Point(330, 145)
        Me.DurationUnitLabel.Name = "Label12"
        Me.DurationUnitLabel.Size = New System.Drawing.Size(34, 15)
        Me.DurationUnitLabel.TabIndex = 118
        Me.DurationUnitLabel.Text = "Days"
        '
        'DurationCaption
        '
        Me.DurationCaption.AutoSize = True
        Me.DurationCaption.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DurationCaption.Location = New System.Drawing.Point(222, 146)
        Me.DurationCaption.Name = "Label11"
        Me.DurationCaption.Size = New System.Drawing.Size(56, 15)
        Me.DurationCaption.TabIndex = 117
        Me.DurationCaption.Text = "DURATION"
        '
        'StartDateCaption
        '
        Me.StartDateCaption.AutoSize = True
        Me.StartDateCaption.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateCaption.Location = New System.Drawing.Point(31, 145)
        Me.StartDateCaption.Name = "Label10"
        Me.StartDateCaption.Size = New System.Drawing.Size(61, 15)
        Me.StartDateCaption.TabIndex = 116
        Me.StartDateCaption.Text = "Start Date"
        '
        'SubjectBox
        '
        Me.SubjectBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubjectBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SubjectBox.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubjectBox.Location = New System.Drawing.Point(98, 65)
        Me.SubjectBox.Name = "tbSUBJECT"
        Me.SubjectBox.Size = New System.Drawing.Size(443, 27)
        Me.SubjectBox.TabIndex = 0
        '
        'SubjectLabel
        '
        Me.SubjectLabel.AutoSize = True
        Me.SubjectLabel.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubjectLabel.Location = New System.Drawing.Point(45, 70)
        Me.SubjectLabel.Name = "Label9"
        Me.SubjectLabel.Size = New System.Drawing.Size(47, 15)
        Me.SubjectLabel.TabIndex = 115
        Me.SubjectLabel.Text = "Subject"
        '
        'ColorCaption
        '
        Me.ColorCaption.AutoSize = True
        Me.ColorCaption.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorCaption.Location = New System.Drawing.Point(55, 248)
        Me.ColorCaption.Name = "Label1"
        Me.ColorCaption.Size = New System.Drawing.Size(37, 15)
        Me.ColorCaption.TabIndex = 127
        Me.ColorCaption.Text = "Color"
        '
        'ColorPanel
        '
        Me.ColorPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorPanel.Location = New System.Drawing.Point(98, 248)
        Me.ColorPanel.Name = "pnlCOLOR"
        Me.ColorPanel.Size = New System.Drawing.Size(46, 23)
        Me.ColorPanel.TabIndex = 8
        '
        'ColorDialog
        '
        Me.ColorDialog.AllowFullOpen = False
        Me.ColorDialog.FullOpen = True
        Me.ColorDialog.SolidColorOnly = True
        '
        'DurationBox
        '
        Me.DurationBox.ALLOW_TEXT_CHANGE = False
        Me.DurationBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DurationBox.Location = New System.Drawing.Point(284, 143)
        Me.DurationBox.Name = "tbDURATION"
        Me.DurationBox.Size = New System.Drawing.Size(40, 23)
        Me.DurationBox.TabIndex = 4
        '
        'NoteBox
        '
        Me.NoteBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteBox.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBox.Location = New System.Drawing.Point(98, 288)
        Me.NoteBox.Multiline = True
        Me.NoteBox.Name = "tbNOTE"
        Me.NoteBox.Size = New System.Drawing.Size(443, 77)
        Me.NoteBox.TabIndex = 9
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(60, 290)
        Me.NoteLabel.Name = "Label6"
        Me.NoteLabel.Size = New System.Drawing.Size(32, 15)
        Me.NoteLabel.TabIndex = 129
        Me.NoteLabel.Text = "Note"
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.FlatAppearance.BorderSize = 0
        Me.DeleteButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeleteButton.Image = CType(resources.GetObject("btDEL.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(467, 12)
        Me.DeleteButton.Name = "btDEL"
        Me.DeleteButton.Size = New System.Drawing.Size(34, 34)
        Me.DeleteButton.TabIndex = 130
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'TaskEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(553, 377)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.NoteBox)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.DurationBox)
        Me.Controls.Add(Me.ColorPanel)
        Me.Controls.Add(Me.ColorCaption)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.ResourceLabel)
        Me.Controls.Add(Me.ResourceCombo)
        Me.Controls.Add(Me.EndDatePicker)
        Me.Controls.Add(Me.MilestoneCheck)
        Me.Controls.Add(Me.MilestoneLabel)
        Me.Controls.Add(Me.StartDatePicker)
        Me.Controls.Add(Me.EndDateCaption)
        Me.Controls.Add(Me.ProgressValueLabel)
        Me.Controls.Add(Me.ProgressCaption)
        Me.Controls.Add(Me.DurationUnitLabel)
        Me.Controls.Add(Me.DurationCaption)
        Me.Controls.Add(Me.StartDateCaption)
        Me.Controls.Add(Me.SubjectBox)
        Me.Controls.Add(Me.SubjectLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "TaskEditForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "TaskEditForm"
        CType(Me.ProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As System.Windows.Forms.TrackBar
    Friend WithEvents ResourceLabel As System.Windows.Forms.Label
    Friend WithEvents ResourceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents MilestoneCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MilestoneLabel As System.Windows.Forms.Label
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents EndDateCaption As System.Windows.Forms.Label
    Friend WithEvents ProgressValueLabel As System.Windows.Forms.Label
    Friend WithEvents ProgressCaption As System.Windows.Forms.Label
    Friend WithEvents DurationUnitLabel As System.Windows.Forms.Label
    Friend WithEvents DurationCaption As System.Windows.Forms.Label
    Friend WithEvents StartDateCaption As System.Windows.Forms.Label
    Friend WithEvents SubjectBox As System.Windows.Forms.TextBox
    Friend WithEvents SubjectLabel As System.Windows.Forms.Label
    Friend WithEvents ColorCaption As System.Windows.Forms.Label
    Friend WithEvents ColorPanel As System.Windows.Forms.Panel
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents DurationBox As CostTextBox
    Friend WithEvents NoteBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
End Class
