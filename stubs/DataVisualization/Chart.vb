' Stand-in for the Chart control of System.Windows.Forms.DataVisualization (Mono's assembly is an
' empty shell). It draws plainly what the program's charts hold: range bars, columns, pies, strip
' lines, titles and placed polylines; it answers hit tests, raises GetToolTipText and lets a
' free-draw annotation be placed with a mouse drag.

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Legends are kept but never drawn, and no axis lines, gridlines or tick labels are drawn,
    ''' unlike the library's Chart, which draws all of them.
    ''' </summary>
    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Private Const LabelWidth As Integer = 90
        Private Const LabelHeight As Integer = 18

        ''' <summary>Where each point was drawn last, in drawing order.</summary>
        Private ReadOnly drawnPoints As New List(Of KeyValuePair(Of RectangleF, HitTestResult))
        Private ReadOnly pointTip As New ToolTip() With {.ShowAlways = True}
        Private tipText As String = String.Empty
        Private placing As Annotation
        Private dragging As Boolean
        Private layoutStale As Boolean = True

        Public Event GetToolTipText As EventHandler(Of ToolTipEventArgs)
        Public Event AnnotationPlaced As EventHandler

        Public Sub New()
            Annotations = New AnnotationCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Series As New NamedCollection(Of Series)
        Public ReadOnly Property Titles As New NamedCollection(Of Title)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Annotations As AnnotationCollection
        Public Property AntiAliasing As AntiAliasingStyles = AntiAliasingStyles.All
        Public Property TextAntiAliasingQuality As TextAntiAliasingQuality
        Public Property BorderlineColor As Color
        ''' <summary>
        ''' TextAntiAliasingQuality, BorderlineDashStyle and BackSecondaryColor are stored but never
        ''' read by this stub's drawing.
        ''' </summary>
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineWidth As Integer = 1
        Public Property BackSecondaryColor As Color

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Public Sub SaveImage(ByVal imageStream As IO.Stream, ByVal format As Imaging.ImageFormat)
            Using image As Bitmap = Render()
                image.Save(imageStream, format)
            End Using
        End Sub

        Private Function Render() As Bitmap
            Dim image As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            Using g As Graphics = Graphics.FromImage(image)
                g.Clear(Color.White)
                DrawChart(g)
            End Using
            Return image
        End Function

        ''' <summary>The point drawn under (x, y), the last drawn winning; otherwise nothing.</summary>
        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As HitTestResult
            ' A chart invalidated since its last drawing is laid out afresh first.
            If layoutStale Then Render().Dispose()
            For i As Integer = drawnPoints.Count - 1 To 0 Step -1
                If drawnPoints(i).Key.Contains(x, y) Then Return drawnPoints(i).Value
            Next
            ' Only drawn data points are found here, and a hit carries no Series; the library's
            ' Chart also reports titles, legends, axes and the plot area, and sets the series of a
            ' hit point.
            Return New HitTestResult()
        End Function

        Friend Sub StartPlacement(ByVal item As Annotation)
            placing = item
            dragging = False
        End Sub

        Friend Sub StopPlacement(ByVal item As Annotation)
            If placing Is item Then
                placing = Nothing
                dragging = False
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnInvalidated(ByVal e As InvalidateEventArgs)
            layoutStale = True
            MyBase.OnInvalidated(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            DrawChart(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If placing IsNot Nothing AndAlso e.Button = MouseButtons.Left Then
                placing.StartPath(e.Location)
                dragging = True
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            If dragging Then
                placing.ExtendPath(e.Location)
                Invalidate()
            Else
                UpdateToolTip(e.X, e.Y)
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            If dragging Then
                placing.ExtendPath(e.Location)
                ' Placement ends before the event, so a handler may begin the next one.
                placing = Nothing
                dragging = False
                Invalidate()
                RaiseEvent AnnotationPlaced(Me, EventArgs.Empty)
            End If
            MyBase.OnMouseUp(e)
        End Sub

        Private Sub UpdateToolTip(ByVal x As Integer, ByVal y As Integer)
            Dim text As String = String.Empty
            Dim result As HitTestResult = HitTest(x, y)
            ' GetToolTipText is raised only over a data point here, while the library's Chart
            ' raises it for other chart elements too.
            If result.ChartElementType = ChartElementType.DataPoint Then
                Dim args As New ToolTipEventArgs(x, y, result)
                RaiseEvent GetToolTipText(Me, args)
                text = args.Text
            End If
            If text <> tipText Then
                tipText = text
                pointTip.SetToolTip(Me, text)
            End If
        End Sub

        Private Sub DrawChart(ByVal g As Graphics)
            drawnPoints.Clear()
            layoutStale = False
            If AntiAliasing <> AntiAliasingStyles.None Then g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' A transparent chart leaves its background to the parent's painting.
            If BackColor.A = 255 Then g.Clear(BackColor)
            Dim count As Integer = ChartAreas.Count
            For i As Integer = 0 To count - 1
                ' The areas share the height, one below the other.
                Dim bounds As New Rectangle(0, Height * i \ count, Width, Height \ count)
                DrawArea(g, ChartAreas(i), i = 0, Rectangle.Inflate(bounds, -6, -6))
            Next
            For Each item As Annotation In Annotations
                item.Draw(g)
            Next
            ' The border is drawn whenever a width and colour are set, whatever
            ' BorderlineDashStyle is; the library's Chart draws none while the dash style is
            ' NotSet, its default.
            If BorderlineWidth > 0 AndAlso Not BorderlineColor.IsEmpty Then
                Using borderPen As New Pen(BorderlineColor, BorderlineWidth)
                    g.DrawRectangle(borderPen, 0, 0, Width - 1, Height - 1)
                End Using
            End If
        End Sub

        Private Sub DrawArea(ByVal g As Graphics, ByVal area As ChartArea, ByVal isFirst As Boolean, ByVal plot As Rectangle)
            For Each areaTitle As Title In Titles.Where(Function(t) t.DockedToChartArea = area.Name OrElse (t.DockedToChartArea = String.Empty AndAlso isFirst))
                Dim titleFont As Font = If(areaTitle.Font, Font)
                Dim titleHeight As Integer = CInt(g.MeasureString(areaTitle.Text, titleFont).Height)
                ' Only Bottom docking is told apart, and any other docking puts the title at the
                ' top; the library's Chart also docks titles to the left and right.
                Dim titleTop As Integer = If(areaTitle.Docking = Docking.Bottom, plot.Bottom - titleHeight, plot.Top)
                Using titleBrush As New SolidBrush(areaTitle.ForeColor)
                    g.DrawString(areaTitle.Text, titleFont, titleBrush, plot.Left, titleTop)
                End Using
                If areaTitle.Docking <> Docking.Bottom Then plot.Y += titleHeight
                plot.Height -= titleHeight
            Next
            If Not area.BackColor.IsEmpty Then
                Using areaBrush As New SolidBrush(area.BackColor)
                    g.FillRectangle(areaBrush, plot)
                End Using
            End If

            Dim areaSeries As List(Of Series) = Series.Where(Function(s) s.ChartArea = area.Name OrElse (s.ChartArea = String.Empty AndAlso isFirst)).ToList()
            If areaSeries.Count = 0 OrElse plot.Width <= LabelWidth OrElse plot.Height <= LabelHeight Then Return
            ' The first series' type picks the drawing for every series of the area, while the
            ' library's Chart draws each series by its own ChartType.
            Select Case areaSeries(0).ChartType
                Case SeriesChartType.RangeBar
                    DrawRangeBars(g, area, areaSeries, plot)
                Case SeriesChartType.Pie
                    DrawPie(g, areaSeries(0), plot)
                Case Else
                    DrawColumns(g, area, areaSeries, plot)
            End Select
        End Sub

        Private Function PointColor(ByVal owner As Series, ByVal point As DataPoint) As Color
            If Not point.Color.IsEmpty Then Return point.Color
            Return If(owner.Color.IsEmpty, Color.SteelBlue, owner.Color)
        End Function

        Private Sub FillPoint(ByVal g As Graphics, ByVal owner As Series, ByVal index As Integer, ByVal shape As RectangleF)
            Dim point As DataPoint = owner.Points(index)
            Using pointBrush As New SolidBrush(PointColor(owner, point))
                g.FillRectangle(pointBrush, shape)
            End Using
            If point.BorderWidth > 0 AndAlso Not point.BorderColor.IsEmpty Then
                Using borderPen As New Pen(point.BorderColor, point.BorderWidth)
                    g.DrawRectangle(borderPen, shape.X, shape.Y, shape.Width, shape.Height)
                End Using
            End If
            Dim hit As New HitTestResult With {.ChartElementType = ChartElementType.DataPoint, .PointIndex = index}
            drawnPoints.Add(New KeyValuePair(Of RectangleF, HitTestResult)(shape, hit))
        End Sub

        ''' <summary>
        ''' One row per X value; each bar runs from the first to the second Y value.
        ''' </summary>
        Private Sub DrawRangeBars(ByVal g As Graphics, ByVal area As ChartArea, ByVal areaSeries As List(Of Series), ByVal plot As Rectangle)
            Dim points As List(Of DataPoint) = areaSeries.SelectMany(Function(s) s.Points).Where(Function(p) p.YValues.Length >= 2).ToList()
            If points.Count = 0 Then Return
            Dim rows As List(Of Double) = points.Select(Function(p) p.XValue).Distinct().OrderBy(Function(x) x).ToList()
            If Not area.AxisX.IsReversed Then rows.Reverse()

            Dim minimum As Double = If(Double.IsNaN(area.AxisY.Minimum), points.Min(Function(p) Math.Min(p.YValues(0), p.YValues(1))), area.AxisY.Minimum)
            Dim maximum As Double = If(Double.IsNaN(area.AxisY.Maximum), points.Max(Function(p) Math.Max(p.YValues(0), p.YValues(1))), area.AxisY.Maximum)
            If maximum <= minimum Then maximum = minimum + 1
            Dim inner As New RectangleF(plot.X + LabelWidth, plot.Y, plot.Width - LabelWidth, plot.Height)
            Dim scale As Func(Of Double, Single) = Function(v) CSng(inner.X + (v - minimum) / (maximum - minimum) * inner.Width)
            Dim rowHeight As Single = inner.Height / rows.Count

            g.SetClip(inner)
            For Each band As StripLine In area.AxisY.StripLines
                Dim left As Single = scale(band.IntervalOffset)
                Using bandBrush As New SolidBrush(band.BackColor)
                    g.FillRectangle(bandBrush, left, inner.Y, scale(band.IntervalOffset + band.StripWidth) - left, inner.Height)
                End Using
            Next
            g.ResetClip()

            For Each owner As Series In areaSeries
                For i As Integer = 0 To owner.Points.Count - 1
                    Dim point As DataPoint = owner.Points(i)
                    If point.YValues.Length < 2 Then Continue For
                    Dim top As Single = inner.Y + rows.IndexOf(point.XValue) * rowHeight
                    Dim startX As Single = Math.Max(inner.Left, Math.Min(scale(point.YValues(0)), scale(point.YValues(1))))
                    Dim endX As Single = Math.Min(inner.Right, Math.Max(scale(point.YValues(0)), scale(point.YValues(1))))
                    Dim bar As New RectangleF(startX, top + rowHeight * 0.2F, Math.Max(0, endX - startX), rowHeight * 0.6F)
                    FillPoint(g, owner, i, bar)
                    Dim labelFont As Font = If(owner.Font, Font)
                    If point.AxisLabel <> String.Empty Then g.DrawString(point.AxisLabel, labelFont, Brushes.Black, plot.X, bar.Y)
                    If point.Label <> String.Empty Then g.DrawString(point.Label, labelFont, Brushes.Black, bar.X + 2, bar.Y)
                Next
            Next
        End Sub

        ''' <summary>
        ''' One column per point from zero to its first Y value, the series side by side.
        ''' </summary>
        Private Sub DrawColumns(ByVal g As Graphics, ByVal area As ChartArea, ByVal areaSeries As List(Of Series), ByVal plot As Rectangle)
            Dim categories As Integer = areaSeries.Max(Function(s) s.Points.Count)
            If categories = 0 Then Return
            Dim values As IEnumerable(Of Double) = areaSeries.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0))
            Dim maximum As Double = If(Double.IsNaN(area.AxisY.Maximum), Math.Max(values.Max(), 0), area.AxisY.Maximum)
            Dim minimum As Double = If(Double.IsNaN(area.AxisY.Minimum), Math.Min(values.Min(), 0), area.AxisY.Minimum)
            If maximum <= minimum Then maximum = minimum + 1
            Dim inner As New RectangleF(plot.X, plot.Y + LabelHeight, plot.Width, plot.Height - 2 * LabelHeight)
            Dim scale As Func(Of Double, Single) = Function(v) CSng(inner.Bottom - (v - minimum) / (maximum - minimum) * inner.Height)
            Dim slot As Single = inner.Width / categories
            Dim columnWidth As Single = slot * 0.8F / areaSeries.Count

            For s As Integer = 0 To areaSeries.Count - 1
                Dim owner As Series = areaSeries(s)
                Dim labelFont As Font = If(owner.Font, Font)
                For i As Integer = 0 To owner.Points.Count - 1
                    Dim point As DataPoint = owner.Points(i)
                    Dim left As Single = inner.X + i * slot + slot * 0.1F + s * columnWidth
                    Dim top As Single = Math.Min(scale(point.YValues(0)), scale(0))
                    Dim column As New RectangleF(left, top, columnWidth, Math.Abs(scale(point.YValues(0)) - scale(0)))
                    FillPoint(g, owner, i, column)
                    If owner.IsValueShownAsLabel Then
                        g.DrawString(point.YValues(0).ToString(owner.LabelFormat), labelFont, Brushes.Black, left, top - LabelHeight)
                    End If
                    If point.AxisLabel <> String.Empty Then g.DrawString(point.AxisLabel, labelFont, Brushes.Black, left, inner.Bottom + 2)
                Next
            Next
        End Sub

        ''' <summary>
        ''' One slice per point, its share of the first Y values' total.
        ''' </summary>
        Private Sub DrawPie(ByVal g As Graphics, ByVal owner As Series, ByVal plot As Rectangle)
            Dim total As Double = owner.Points.Sum(Function(p) p.YValues(0))
            If total <= 0 Then Return
            Dim side As Integer = Math.Min(plot.Width, plot.Height)
            Dim circle As New Rectangle(plot.X + (plot.Width - side) \ 2, plot.Y + (plot.Height - side) \ 2, side, side)
            Dim angle As Single = -90
            For Each point As DataPoint In owner.Points
                Dim sweep As Single = CSng(point.YValues(0) / total * 360)
                Using sliceBrush As New SolidBrush(PointColor(owner, point))
                    If sweep > 0 Then g.FillPie(sliceBrush, circle, angle, sweep)
                End Using
                angle += sweep
            Next
        End Sub

    End Class

End Namespace
