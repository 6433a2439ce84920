''' <summary>
''' Opens the Gantt window over the sample tasks through the main window's menus and refreshes its
''' chart, and Dispose closes every window after each test. Series 0 holds one bar per task in task
''' order, with the task's ID in each Tag, and Series 1 holds an overlay whose end meets the bar of
''' a task that is fully done. The tests call the chart's mouse handlers directly, so hovering and
''' clicking act on the bar found under a chart point. Up and Down still move the last hovered task
''' after the pointer has crossed the empty margin. The chart follows database updates only while
''' its window is open.
''' </summary>
Public Class GanttFormTests
    Implements IDisposable

    Private ReadOnly gantt As GanttForm

    Public Sub New()
        OpenMainWindow()
        ClickMenu("File", "Sample tasks")
        ClickMenu("Windows", "Gantt chart")
        gantt = FindForm(Of GanttForm)()
        gantt.GanttChart.Refresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    Private Function Bars() As DataVisualization.Charting.Series
        Return gantt.GanttChart.Series(0)
    End Function

    <Fact>
    Public Sub Each_task_gets_a_bar_and_an_overlay_milestones_black_and_today_marked()
        Dim chart As DataVisualization.Charting.Chart = gantt.GanttChart
        Assert.Equal(9, Bars().Points.Count)
        Assert.Equal(9, chart.Series(1).Points.Count)
        Dim milestone As clsTASK = AppState.Database.Tasks.First(Function(t) t.IsMilestone)
        Dim milestoneBar As DataVisualization.Charting.DataPoint = Bars().Points.First(Function(p) CStr(p.Tag) = milestone.ID)
        Assert.Equal(Color.Black.ToArgb(), milestoneBar.Color.ToArgb())
        ' A task of 10 days at 100% is covered to its end; at 50% to its middle.
        Dim done As Integer = AppState.Database.Tasks.FindIndex(Function(t) t.Progress = 100)
        Dim bar As DataVisualization.Charting.DataPoint = Bars().Points(done)
        Assert.Equal(bar.YValues(1), chart.Series(1).Points(done).YValues(1), 6)
        Assert.Equal("100" & ResourceStrings.GetText(576356596), bar.Label)
        Assert.Equal(Date.Today.ToOADate(), chart.ChartAreas(0).AxisY.StripLines(0).IntervalOffset)
    End Sub

    <Fact>
    Public Sub Hover_highlights_and_tells_the_task_and_a_click_opens_its_editor()
        Dim chart As DataVisualization.Charting.Chart = gantt.GanttChart
        Dim tip As String = String.Empty
        AddHandler chart.GetToolTipText, Sub(sender, e) tip = e.Text
        Dim spot As Point = PointOnChart(chart, 3)
        Raise(chart, "OnMouseMove", Mouse(spot.X, spot.Y))
        Assert.Equal(2, Bars().Points(3).BorderWidth)
        Assert.Contains(AppState.Database.Tasks(3).Subject, tip)

        Raise(chart, "OnMouseClick", Mouse(spot.X, spot.Y, MouseButtons.Left))
        Dim editor As TaskEditForm = FindForm(Of TaskEditForm)()
        Assert.Equal(AppState.Database.Tasks(3).ID, editor.Tag)
        Assert.Equal(AppState.Database.Tasks(3).Subject, editor.SubjectBox.Text)
    End Sub

    <Fact>
    Public Sub Up_and_Down_move_the_last_hovered_task()
        Dim chart As DataVisualization.Charting.Chart = gantt.GanttChart
        Dim moved As String = AppState.Database.Tasks(2).ID
        Dim spot As Point = PointOnChart(chart, 2)
        Raise(chart, "OnMouseMove", Mouse(spot.X, spot.Y))
        ' On the way to the button the pointer crosses the chart's empty margin.
        Raise(chart, "OnMouseMove", Mouse(1, 1))
        gantt.DownButton.PerformClick()
        Assert.Equal(moved, AppState.Database.Tasks(3).ID)
        Assert.Equal(moved, CStr(Bars().Points(3).Tag))
        gantt.UpButton.PerformClick()
        gantt.UpButton.PerformClick()
        Assert.Equal(moved, AppState.Database.Tasks(1).ID)
    End Sub

    <Fact>
    Public Sub Draw_sketches_a_line_and_Erase_clears_it()
        Dim chart As DataVisualization.Charting.Chart = gantt.GanttChart
        Assert.False(gantt.EraseButton.Enabled)
        gantt.DrawButton.PerformClick()
        Raise(chart, "OnMouseDown", Mouse(100, 100, MouseButtons.Left))
        Raise(chart, "OnMouseMove", Mouse(150, 120, MouseButtons.Left))
        Raise(chart, "OnMouseUp", Mouse(200, 130, MouseButtons.Left))
        ' The placed line stays and the next one waits for its drag.
        Assert.Equal(2, chart.Annotations.Count)
        Assert.True(gantt.EraseButton.Enabled)
        gantt.DrawButton.PerformClick()
        gantt.EraseButton.PerformClick()
        Assert.Equal(0, chart.Annotations.Count)
        Assert.False(gantt.EraseButton.Enabled)
    End Sub

    <Fact>
    Public Sub The_chart_follows_every_project_change_and_reopens_after_closing()
        AppState.Database.Tasks.Add(New clsTASK("Late", Date.Today.AddDays(40).ToShortDateString(), 2, 0, 99))
        AppState.Database.Update("TEST")
        Assert.Equal(10, Bars().Points.Count)
        Assert.Equal(GanttHelpers.GetProjectEnd(), gantt.GanttChart.ChartAreas(0).AxisY.Maximum)

        gantt.Close()
        gantt.GanttChart.Series(0).Points.Clear()
        AppState.Database.Update("TEST")
        ' The closed window no longer listens.
        Assert.Empty(gantt.GanttChart.Series(0).Points)
        ClickMenu("Windows", "Gantt chart")
        Dim reopened As GanttForm = FindForm(Of GanttForm)()
        Assert.NotSame(gantt, reopened)
        Assert.Equal(10, reopened.GanttChart.Series(0).Points.Count)
    End Sub

End Class
