<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DashboardForm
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DashboardForm))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.StartCaptionLabel = New System.Windows.Forms.Label()
        Me.StartDateLabel = New System.Windows.Forms.Label()
        Me.EndDateLabel = New System.Windows.Forms.Label()
        Me.EndCaptionLabel = New System.Windows.Forms.Label()
        Me.DaysLabel = New System.Windows.Forms.Label()
        Me.DaysCaptionLabel = New System.Windows.Forms.Label()
        Me.TotalCostsCaptionLabel = New System.Windows.Forms.Label()
        Me.TotalCostsLabel = New System.Windows.Forms.Label()
        Me.DailyCostLabel = New System.Windows.Forms.Label()
        Me.DailyCostCaptionLabel = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.chDASHBOARD = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.chDASHBOARD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StartCaptionLabel
        '
        Me.StartCaptionLabel.AutoSize = True
        Me.StartCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartCaptionLabel.Location = New System.Drawing.Point(45, 78)
        Me.StartCaptionLabel.Name = "Label1"
        Me.StartCaptionLabel.Size = New System.Drawing.Size(67, 15)
        Me.StartCaptionLabel.TabIndex = 80
        Me.StartCaptionLabel.Text = "START DATE"
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDateLabel.Location = New System.Drawing.Point(118, 78)
        Me.StartDateLabel.Name = "lbSTARTDATE"
        Me.StartDateLabel.Size = New System.Drawing.Size(19, 15)
        Me.StartDateLabel.TabIndex = 81
        Me.StartDateLabel.Text = "..."
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndDateLabel.Location = New System.Drawing.Point(118, 105)
        Me.EndDateLabel.Name = "lbENDDATE"
        Me.EndDateLabel.Size = New System.Drawing.Size(19, 15)
        Me.EndDateLabel.TabIndex = 83
        Me.EndDateLabel.Text = "..."
        '
        'EndCaptionLabel
        '
        Me.EndCaptionLabel.AutoSize = True
        Me.EndCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndCaptionLabel.Location = New System.Drawing.Point(51, 105)
        Me.EndCaptionLabel.Name = "Label4"
        Me.EndCaptionLabel.Size = New System.Drawing.Size(61, 15)
        Me.EndCaptionLabel.TabIndex = 82
        Me.EndCaptionLabel.Text = "END DATE"
        '
        'DaysLabel
        '
        Me.DaysLabel.AutoSize = True
        Me.DaysLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel.Location = New System.Drawing.Point(118, 132)
        Me.DaysLabel.Name = "lbDAYS"
        Me.DaysLabel.Size = New System.Drawing.Size(19, 15)
        Me.DaysLabel.TabIndex = 85
        Me.DaysLabel.Text = "..."
        '
        'DaysCaptionLabel
        '
        Me.DaysCaptionLabel.AutoSize = True
        Me.DaysCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysCaptionLabel.Location = New System.Drawing.Point(30, 132)
        Me.DaysCaptionLabel.Name = "Label6"
        Me.DaysCaptionLabel.Size = New System.Drawing.Size(82, 15)
        Me.DaysCaptionLabel.TabIndex = 84
        Me.DaysCaptionLabel.Text = "TOTAL TASKS"
        '
        'TotalCostsCaptionLabel
        '
        Me.TotalCostsCaptionLabel.AutoSize = True
        Me.TotalCostsCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalCostsCaptionLabel.Location = New System.Drawing.Point(38, 162)
        Me.TotalCostsCaptionLabel.Name = "Label2"
        Me.TotalCostsCaptionLabel.Size = New System.Drawing.Size(74, 15)
        Me.TotalCostsCaptionLabel.TabIndex = 91
        Me.TotalCostsCaptionLabel.Text = "TOTAL COSTS"
        '
        'TotalCostsLabel
        '
        Me.TotalCostsLabel.AutoSize = True
        Me.TotalCostsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalCostsLabel.Location = New System.Drawing.Point(118, 162)
        Me.TotalCostsLabel.Name = "lbTOTALCOSTS"
        Me.TotalCostsLabel.Size = New System.Drawing.Size(19, 15)
        Me.TotalCostsLabel.TabIndex = 92
        Me.TotalCostsLabel.Text = "..."
        '
        'DailyCostLabel
        '
        Me.DailyCostLabel.AutoSize = True
        Me.DailyCostLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DailyCostLabel.Location = New System.Drawing.Point(118, 192)
        Me.DailyCostLabel.Name = "lbDAILYCOST"
        Me.DailyCostLabel.Size = New System.Drawing.Size(19, 15)
        Me.DailyCostLabel.TabIndex = 94
        Me.DailyCostLabel.Text = "..."
        '
        'DailyCostCaptionLabel
        '
        Me.DailyCostCaptionLabel.AutoSize = True
        Me.DailyCostCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DailyCostCaptionLabel.Location = New System.Drawing.Point(43, 192)
        Me.DailyCostCaptionLabel.Name = "Label5"
        Me.DailyCostCaptionLabel.Size = New System.Drawing.Size(69, 15)
        Me.DailyCostCaptionLabel.TabIndex = 93
        Me.DailyCostCaptionLabel.Text = "DAILY COST"
        '
        'CloseButton
        '
        Me.CloseButton.FlatAppearance.BorderSize = 0
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButton.Image = CType(resources.GetObject("btCLOSE.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(12, 12)
        Me.CloseButton.Name = "btCLOSE"
        Me.CloseButton.Size = New System.Drawing.Size(34, 34)
        Me.CloseButton.TabIndex = 98
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.TitleLabel.Location = New System.Drawing.Point(49, 16)
        Me.TitleLabel.Name = "lbTITLE"
        Me.TitleLabel.Size = New System.Drawing.Size(104, 26)
        Me.TitleLabel.TabIndex = 97
        Me.TitleLabel.Text = "DASHBOARD"
        '
        'chDASHBOARD
        '
        Me.chDASHBOARD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chDASHBOARD.BackColor = System.Drawing.Color.Transparent
        Me.chDASHBOARD.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.chDASHBOARD.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chDASHBOARD.BorderlineWidth = 0
        ChartArea2.Area3DStyle.Inclination = 15
        ChartArea2.Area3DStyle.IsClustered = True
        ChartArea2.Area3DStyle.IsRightAngleAxes = False
        ChartArea2.Area3DStyle.Perspective = 10
        ChartArea2.Area3DStyle.Rotation = 10
        ChartArea2.Area3DStyle.WallWidth = 0
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelStyle.Font = New System.Drawing.Font("Verdana, 10pt, style=Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisX.LabelStyle.IsEndLabelVisible = False
        ChartArea2.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.MajorGrid.Interval = 0R
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX2.IsLabelAutoFit = False
        ChartArea2.AxisX2.LabelStyle.Font = New System.Drawing.Font("Verdana, 10pt, style=Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.IsStartedFromZero = False
        ChartArea2.AxisY.LabelStyle.Font = New System.Drawing.Font("Verdana, 10pt, style=Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisY.MajorGrid.Interval = 0R
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisY2.IsLabelAutoFit = False
        ChartArea2.AxisY2.LabelStyle.Font = New System.Drawing.Font("Verdana, 10pt, style=Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.BackColor = System.Drawing.Color.Gainsboro
        ChartArea2.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Center
        ChartArea2.BackImageTransparentColor = System.Drawing.Color.Black
        ChartArea2.BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.Unscaled
        ChartArea2.BackSecondaryColor = System.Drawing.Color.White
        ChartArea2.BorderColor = System.Drawing.Color.Gainsboro
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.IsSameFontSizeForAllAxes = True
        ChartArea2.Name = "ChartArea1"
        ChartArea2.ShadowColor = System.Drawing.Color.Transparent
        Me.chDASHBOARD.ChartAreas.Add(ChartArea2)
        Me.chDASHBOARD.Location = New System.Drawing.Point(273, 16)
        Me.chDASHBOARD.Name = "chDASHBOARD"
        Series5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series5.Color = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
        Series5.CustomProperties = "PieLineColor=Black, PieDrawingStyle=Concave"
        Series5.Font = New System.Drawing.Font("Verdana, 10pt, style=Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series5.Name = "Series1"
        Series5.YValuesPerPoint = 2
        Me.chDASHBOARD.Series.Add(Series5)
        Me.chDASHBOARD.Size = New System.Drawing.Size(229, 234)
        Me.chDASHBOARD.TabIndex = 99
        '
        'DashboardForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(514, 262)
        Me.Controls.Add(Me.chDASHBOARD)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.DailyCostLabel)
        Me.Controls.Add(Me.DailyCostCaptionLabel)
        Me.Controls.Add(Me.TotalCostsLabel)
        Me.Controls.Add(Me.TotalCostsCaptionLabel)
        Me.Controls.Add(Me.DaysLabel)
        Me.Controls.Add(Me.DaysCaptionLabel)
        Me.Controls.Add(Me.EndDateLabel)
        Me.Controls.Add(Me.EndCaptionLabel)
        Me.Controls.Add(Me.StartDateLabel)
        Me.Controls.Add(Me.StartCaptionLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "g"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "g"
        CType(Me.chDASHBOARD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StartCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents StartDateLabel As System.Windows.Forms.Label
    Friend WithEvents EndDateLabel As System.Windows.Forms.Label
    Friend WithEvents EndCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents DaysLabel As System.Windows.Forms.Label
    Friend WithEvents DaysCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents TotalCostsCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents TotalCostsLabel As System.Windows.Forms.Label
    Friend WithEvents DailyCostLabel As System.Windows.Forms.Label
    Friend WithEvents DailyCostCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Private WithEvents chDASHBOARD As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
