''' <summary>
''' Opens the dashboard over the sample tasks through the main window's menus, and Dispose closes
''' every window after each test. From 10 days ago to 29 days ahead is 39 days, the total cost is 17
''' × 80 + 34 × 132.65, and the daily cost is that total over 39. Setting the first task's progress
''' to 60 takes the first pie slice from 1 to 0 while the others keep 7 and 1. Once the window is
''' closed, a database update no longer refills the cleared pie.
''' </summary>
Public Class DashboardTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub The_dashboard_sums_dates_costs_and_task_states()
        OpenMainWindow()
        ClickMenu("File", "Sample tasks")
        ClickMenu("Windows", "Dashboard")
        Dim board As DashboardForm = FindForm(Of DashboardForm)()
        Assert.Equal(CStr(Date.Today.AddDays(-10)), board.StartDateLabel.Text)
        Assert.Equal(CStr(Date.Today.AddDays(29)), board.EndDateLabel.Text)
        Assert.Equal("39", board.DaysLabel.Text)
        Dim total As Double = 17 * 80 + 34 * 132.65
        Assert.Equal(total.ToString("#,##0.##"), board.TotalCostsLabel.Text)
        Assert.Equal((total / 39).ToString("#,##0.##"), board.DailyCostLabel.Text)
        Dim pie As DataVisualization.Charting.Series = board.Controls.OfType(Of DataVisualization.Charting.Chart)().Single().Series(0)
        Assert.Equal({1.0R, 7.0R, 1.0R}, pie.Points.Select(Function(p) p.YValues(0)).ToArray())

        ' A progress off the quarter steps is counted nowhere.
        AppState.Database.Tasks(0).Progress = 60
        AppState.Database.Update("TEST")
        Assert.Equal({0.0R, 7.0R, 1.0R}, pie.Points.Select(Function(p) p.YValues(0)).ToArray())

        board.Close()
        pie.Points.Clear()
        AppState.Database.Update("TEST")
        Assert.Empty(pie.Points)
    End Sub

End Class
