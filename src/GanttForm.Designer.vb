<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GanttForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim StripLine2 As System.Windows.Forms.DataVisualization.Charting.StripLine = New System.Windows.Forms.DataVisualization.Charting.StripLine()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GanttForm))
        Me.GanttChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.DownButton = New System.Windows.Forms.Button()
        Me.UpButton = New System.Windows.Forms.Button()
        Me.EraseButton = New System.Windows.Forms.Button()
        Me.DrawButton = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        CType(Me.GanttChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GanttChart
        '
        Me.GanttChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelStyle.Font = New System.Drawing.Font(ResourceStrings.GetText(576357274), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.LabelStyle.Font = New System.Drawing.Font(ResourceStrings.GetText(576357274), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StripLine2.BackColor = System.Drawing.Color.Red
        StripLine2.Font = New System.Drawing.Font(ResourceStrings.GetText(576357274), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StripLine2.IntervalOffset = 30.0R
        StripLine2.StripWidth = 1.0R
        StripLine2.Text = ResourceStrings.GetText(576356870)
        ChartArea2.AxisY.StripLines.Add(StripLine2)
        ChartArea2.Name = ResourceStrings.GetText(576356882)
        Me.GanttChart.ChartAreas.Add(ChartArea2)
        Me.GanttChart.Location = New System.Drawing.Point(12, 52)
        Me.GanttChart.Name = ResourceStrings.GetText(576356908)
        Series2.ChartArea = ResourceStrings.GetText(576356882)
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.RangeBar
        Series2.Font = New System.Drawing.Font(ResourceStrings.GetText(576357274), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series2.Legend = ResourceStrings.GetText(576356926)
        Series2.Name = ResourceStrings.GetText(576356936)
        Series2.YValuesPerPoint = 2
        Series3.ChartArea = ResourceStrings.GetText(576356882)
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.RangeBar
        Series3.Legend = ResourceStrings.GetText(576356926)
        Series3.Name = ResourceStrings.GetText(576356955)
        Series3.YValuesPerPoint = 2
        Me.GanttChart.Series.Add(Series2)
        Me.GanttChart.Series.Add(Series3)
        Me.GanttChart.Size = New System.Drawing.Size(725, 346)
        Me.GanttChart.TabIndex = 0
        Me.GanttChart.TabStop = False
        Title1.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Title1.DockedToChartArea = ResourceStrings.GetText(576356882)
        Title1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Title1.Font = New System.Drawing.Font(ResourceStrings.GetText(576357274), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.ForeColor = System.Drawing.Color.DimGray
        Title1.Name = ResourceStrings.GetText(576356971)
        Title1.Text = ResourceStrings.GetText(576356984)
        Me.GanttChart.Titles.Add(Title1)
        '
        'CloseButton
        '
        Me.CloseButton.FlatAppearance.BorderSize = 0
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButton.Image = CType(resources.GetObject(ResourceStrings.GetText(576356758)), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(12, 12)
        Me.CloseButton.Name = ResourceStrings.GetText(576356794)
        Me.CloseButton.Size = New System.Drawing.Size(34, 34)
        Me.CloseButton.TabIndex = 90
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font(ResourceStrings.GetText(576357274), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.TitleLabel.Location = New System.Drawing.Point(52, 18)
        Me.TitleLabel.Name = ResourceStrings.GetText(576356788)
        Me.TitleLabel.Size = New System.Drawing.Size(99, 23)
        Me.TitleLabel.TabIndex = 89
        Me.TitleLabel.Text = ResourceStrings.GetText(576356806)
        '
        'DownButton
        '
        Me.DownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DownButton.FlatAppearance.BorderSize = 0
        Me.DownButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DownButton.Image = CType(resources.GetObject(ResourceStrings.GetText(576356820)), System.Drawing.Image)
        Me.DownButton.Location = New System.Drawing.Point(502, 12)
        Me.DownButton.Name = ResourceStrings.GetText(576356857)
        Me.DownButton.Size = New System.Drawing.Size(34, 34)
        Me.DownButton.TabIndex = 97
        Me.DownButton.UseVisualStyleBackColor = True
        '
        'UpButton
        '
        Me.UpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpButton.FlatAppearance.BorderSize = 0
        Me.UpButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UpButton.Image = CType(resources.GetObject(ResourceStrings.GetText(576356852)), System.Drawing.Image)
        Me.UpButton.Location = New System.Drawing.Point(542, 12)
        Me.UpButton.Name = ResourceStrings.GetText(576356635)
        Me.UpButton.Size = New System.Drawing.Size(34, 34)
        Me.UpButton.TabIndex = 96
        Me.UpButton.UseVisualStyleBackColor = True
        '
        'EraseButton
        '
        Me.EraseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EraseButton.FlatAppearance.BorderSize = 0
        Me.EraseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EraseButton.Image = CType(resources.GetObject(ResourceStrings.GetText(576356624)), System.Drawing.Image)
        Me.EraseButton.Location = New System.Drawing.Point(604, 12)
        Me.EraseButton.Name = ResourceStrings.GetText(576356644)
        Me.EraseButton.Size = New System.Drawing.Size(34, 34)
        Me.EraseButton.TabIndex = 94
        Me.EraseButton.UseVisualStyleBackColor = True
        '
        'DrawButton
        '
        Me.DrawButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DrawButton.FlatAppearance.BorderSize = 0
        Me.DrawButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DrawButton.Image = CType(resources.GetObject(ResourceStrings.GetText(576356662)), System.Drawing.Image)
        Me.DrawButton.Location = New System.Drawing.Point(644, 12)
        Me.DrawButton.Name = ResourceStrings.GetText(576356699)
        Me.DrawButton.Size = New System.Drawing.Size(34, 34)
        Me.DrawButton.TabIndex = 93
        Me.DrawButton.UseVisualStyleBackColor = True
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.FlatAppearance.BorderSize = 0
        Me.PrintButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrintButton.Image = CType(resources.GetObject(ResourceStrings.GetText(576356694)), System.Drawing.Image)
        Me.PrintButton.Location = New System.Drawing.Point(703, 12)
        Me.PrintButton.Name = ResourceStrings.GetText(576356730)
        Me.PrintButton.Size = New System.Drawing.Size(34, 34)
        Me.PrintButton.TabIndex = 92
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'GanttForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 410)
        Me.Controls.Add(Me.DownButton)
        Me.Controls.Add(Me.UpButton)
        Me.Controls.Add(Me.EraseButton)
        Me.Controls.Add(Me.DrawButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.GanttChart)
        Me.Font = New System.Drawing.Font(ResourceStrings.GetText(576357274), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = ResourceStrings.GetText(576356724)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = ResourceStrings.GetText(576356724)
        CType(Me.GanttChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GanttChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents CloseButton As Button
    Friend WithEvents TitleLabel As Label
    Friend WithEvents DownButton As Button
    Friend WithEvents UpButton As Button
    Friend WithEvents EraseButton As Button
    Friend WithEvents DrawButton As Button
    Friend WithEvents PrintButton As Button
End Class
