''' <summary>
''' Opens the resource editor from the main window and checks what it stores in AppState.Database
''' and how the resource chart reflects it. A new editor adds a resource and hides Delete. An editor
''' opened through OpenOrActivateForm with a resource ID edits that resource in place and can delete
''' it. Each test starts from OpenMainWindow's empty project and ends with CloseAll.
''' </summary>
Public Class ResourceTests
    Implements IDisposable

    Public Sub New()
        OpenMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    Private Function NewResourceEditor() As ResourceEditor
        ClickMenu("Windows", "New resource")
        Return FindForm(Of ResourceEditor)()
    End Function

    <Fact>
    Public Sub A_new_resource_keeps_its_cost_colour_and_note()
        Dim editor As ResourceEditor = NewResourceEditor()
        Assert.False(editor.DeleteButton.Visible)
        editor.ResourceNameTextBox.Text = "Tester"
        ' The cost is typed in the current culture's decimal format.
        editor.CostBox.Text = (12.5D).ToString()
        editor.ColorPanel.BackColor = Color.Teal
        editor.NoteTextBox.Text = "nights only"
        editor.OkButton.PerformClick()
        Dim added As clsRESOURCE = AppState.Database.Resources.Single()
        Assert.Equal("Tester", added.Name)
        Assert.Equal(12.5D, added.UnitCost)
        Assert.Equal("nights only", added.Note)
        ' The chosen colour is remembered as the default for the next new resource.
        Assert.Equal(Color.Teal, AppState.NewResourceColor)
        Assert.True(editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub An_empty_cost_becomes_zero_when_the_box_is_left_or_on_OK()
        Dim editor As ResourceEditor = NewResourceEditor()
        editor.ResourceNameTextBox.Text = "Free"
        Raise(editor.CostBox, "OnLeave", EventArgs.Empty)
        Assert.Equal("0", editor.CostBox.Text)
        editor.OkButton.PerformClick()
        Assert.Equal(0D, AppState.Database.Resources.Single().UnitCost)
        ' A second editor confirmed with nothing typed also stores a cost of 0.
        NewResourceEditor().OkButton.PerformClick()
        Assert.Equal(0D, AppState.Database.Resources(1).UnitCost)
    End Sub

    <Fact>
    Public Sub Editing_keeps_the_resource_and_Delete_empties_its_tasks()
        ClickMenu("File", "Sample tasks")
        Dim commercial As clsRESOURCE = AppState.Database.Resources(0)
        GanttHelpers.OpenOrActivateForm(GLOBAL_DEFS.FORMS.RESOURCEEDITOR, True, True, commercial.ID)
        Dim editor As ResourceEditor = FindForm(Of ResourceEditor)()
        Assert.Equal(commercial.UnitCost.ToString(), editor.CostBox.Text)
        editor.CostBox.Text = "90"
        editor.OkButton.PerformClick()
        Assert.Equal(90D, AppState.Database.Resources(0).UnitCost)
        ' Saving an edit changes the resource at its place and keeps its ID.
        Assert.Equal(commercial.ID, AppState.Database.Resources(0).ID)

        Dim edited As clsRESOURCE = AppState.Database.Resources(0)
        GanttHelpers.OpenOrActivateForm(GLOBAL_DEFS.FORMS.RESOURCEEDITOR, True, True, edited.ID)
        Assert.True(AnswerMessageBox("Yes", Sub() FindForm(Of ResourceEditor)().DeleteButton.PerformClick()))
        Assert.Equal(1, AppState.Database.Resources.Count)
        ' After the confirming Yes, four tasks carry "<empty>" as their resource and none still
        ' names the deleted one.
        Assert.Equal(4, AppState.Database.Tasks.Where(Function(t) t.Resource = "<empty>").Count())
        Assert.DoesNotContain(AppState.Database.Tasks, Function(t) t.Resource = edited.Name)
    End Sub

    <Fact>
    Public Sub The_resource_chart_shows_days_and_cost_per_resource_with_the_catch_all()
        ClickMenu("File", "Sample tasks")
        ClickMenu("Windows", "Resource chart")
        Dim form As ResourceChartForm = FindForm(Of ResourceChartForm)()
        Dim chart As DataVisualization.Charting.Chart = form.Controls.OfType(Of DataVisualization.Charting.Chart)().Single()
        Dim days As DataVisualization.Charting.Series = chart.Series("NAME")
        Assert.Equal({"Commercial", "Programmer", GLOBAL_DEFS.STANDARD_DUMMY_RESOURCE_NAME}, days.Points.Select(Function(p) p.AxisLabel).ToArray())
        ' The commercial milestone counts one day.
        Assert.Equal({17.0R, 34.0R, 33.0R}, days.Points.Select(Function(p) p.YValues(0)).ToArray())
        ' Cost is days times unit cost, as 34 × 132.65 shows for the second resource; the
        ' catch-all costs 0.
        Assert.Equal({1360.0R, 34 * 132.65R, 0R}, chart.Series("COST").Points.Select(Function(p) Math.Round(p.YValues(0), 2)).ToArray())
        Assert.Equal(Color.Red, days.Points(0).Color)

        AppState.Database.Tasks(0).Duration = 6
        AppState.Database.Update("TEST")
        ' Update on the database makes the open chart redraw, so the first resource's days grow by
        ' the one day added to task 0.
        Assert.Equal(18.0R, chart.Series("NAME").Points(0).YValues(0))

        form.Close()
        chart.Series("NAME").Points.Clear()
        AppState.Database.Update("TEST")
        ' Once the form is closed it no longer redraws on Update, so the cleared series stays
        ' empty.
        Assert.Empty(chart.Series("NAME").Points)
    End Sub

End Class
