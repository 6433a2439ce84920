''' <summary>
''' Drives the task editor opened from the main window's Windows menu and checks the task it stores
''' in AppState.Database. The constructor counts every PropertyChanged the database raises in the
''' changes field, so a test can tell how many notifications a save makes. New editors add tasks at
''' the next order, editors opened with a task ID edit or delete that task, and CloseAll ends each
''' test.
''' </summary>
Public Class TaskEditFormTests
    Implements IDisposable

    Private changes As Integer

    Public Sub New()
        OpenMainWindow()
        AddHandler AppState.Database.PropertyChanged, Sub(sender, e) changes += 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    Private Function NewTaskEditor() As TaskEditForm
        ClickMenu("Windows", "New task")
        Return FindForm(Of TaskEditForm)()
    End Function

    <Fact>
    Public Sub A_new_task_takes_the_next_order_its_end_from_the_duration_and_is_saved_on_close()
        ClickMenu("File", "Sample tasks")
        ' The sample tasks raised notifications too, and only the editor's save should count.
        changes = 0
        Dim editor As TaskEditForm = NewTaskEditor()
        editor.SubjectBox.Text = "Review"
        editor.StartDatePicker.Value = New Date(2026, 3, 2)
        editor.DurationBox.Text = "5"
        editor.ColorPanel.BackColor = Color.Orange
        editor.OkButton.PerformClick()

        Dim added As clsTASK = AppState.Database.Tasks.Last()
        Assert.Equal("Review", added.Subject)
        ' The nine samples hold orders 0 to 8, so the new task takes 9.
        Assert.Equal(9, added.Order)
        ' A 5-day task starting on a Monday ends four days later, because the start counts as day
        ' one.
        Assert.Equal(New Date(2026, 3, 6).ToShortDateString(), added.EndDate)
        Assert.Equal(Color.Orange.ToArgb(), added.TaskColor.ToArgb())
        Assert.Equal(Color.Orange, AppState.NewTaskColor)
        Assert.Equal(1, changes)
        Assert.True(editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub A_task_without_subject_or_duration_is_named_after_its_order_and_ID_and_lasts_a_day()
        Dim editor As TaskEditForm = NewTaskEditor()
        editor.DurationBox.Text = String.Empty
        editor.OkButton.PerformClick()
        Dim added As clsTASK = AppState.Database.Tasks.Single()
        Assert.Equal(0, added.Order)
        ' An empty project gives order 0, and the blank subject becomes "TASK ", then the order, a
        ' bar and the task's ID.
        Assert.Equal("TASK 0|" & added.ID, added.Subject)
        Assert.Equal(1, added.Duration)
        Assert.Equal(added.StartDate, added.EndDate)
    End Sub

    <Fact>
    Public Sub A_milestone_lasts_one_day_and_leaves_the_next_colour_alone()
        Dim before As Color = AppState.NewTaskColor
        Dim editor As TaskEditForm = NewTaskEditor()
        editor.DurationBox.Text = "7"
        editor.MilestoneCheck.Checked = True
        ' Checking the milestone box overrides the 7 already typed.
        Assert.Equal("1", editor.DurationBox.Text)
        Assert.False(editor.DurationBox.Enabled)
        Assert.Equal(editor.StartDatePicker.Value.Date, editor.EndDatePicker.Value.Date)
        editor.ColorPanel.BackColor = Color.Purple
        editor.OkButton.PerformClick()
        Assert.True(AppState.Database.Tasks.Single().IsMilestone)
        ' Unlike a normal task's colour, a milestone's colour is not remembered for the next new
        ' task.
        Assert.Equal(before, AppState.NewTaskColor)
    End Sub

    <Fact>
    Public Sub Progress_snaps_to_quarter_steps_while_dragged()
        Dim editor As TaskEditForm = NewTaskEditor()
        Dim bar As TrackBar = editor.ProgressBar
        ' Dragging snaps to the quarter step next to the pointer: 45% of the width gives 50, 80%
        ' gives 75 and 5% gives 0.
        Raise(bar, "OnMouseMove", Mouse(CInt(bar.Width * 0.45), 5, MouseButtons.Left))
        Assert.Equal(50, bar.Value)
        Raise(bar, "OnMouseMove", Mouse(CInt(bar.Width * 0.8), 5, MouseButtons.Left))
        Assert.Equal(75, bar.Value)
        Assert.Equal("75%", editor.ProgressValueLabel.Text)
        Raise(bar, "OnMouseMove", Mouse(CInt(bar.Width * 0.05), 5, MouseButtons.Left))
        Assert.Equal(0, bar.Value)
        ' Past the end the value stays as it was.
        Raise(bar, "OnMouseMove", Mouse(bar.Width + 10, 5, MouseButtons.Left))
        Assert.Equal(0, bar.Value)
        Raise(bar, "OnMouseMove", Mouse(CInt(bar.Width * 0.3), 5, MouseButtons.Left))
        ' The drag to 30% of the width snapped to 25, which is what OK stores.
        editor.OkButton.PerformClick()
        Assert.Equal(25, AppState.Database.Tasks.Single().Progress)
    End Sub

    <Fact>
    Public Sub The_duration_box_takes_digits_only()
        Dim box As CostTextBox = NewTaskEditor().DurationBox
        Dim letter As New KeyPressEventArgs("x"c)
        Raise(box, "OnKeyPress", letter)
        ' Handled True means the keypress is swallowed; digits and backspace (character 8) pass
        ' through.
        Assert.True(letter.Handled)
        Dim digit As New KeyPressEventArgs("4"c)
        Raise(box, "OnKeyPress", digit)
        Assert.False(digit.Handled)
        Dim backspace As New KeyPressEventArgs(ChrW(8))
        Raise(box, "OnKeyPress", backspace)
        Assert.False(backspace.Handled)
    End Sub

    <Fact>
    Public Sub Editing_keeps_the_order_and_Delete_removes_the_task()
        ClickMenu("File", "Sample tasks")
        Dim target As clsTASK = AppState.Database.Tasks(3)
        GanttHelpers.OpenOrActivateForm(GLOBAL_DEFS.FORMS.TASKEDITOR, True, True, target.ID)
        Dim editor As TaskEditForm = FindForm(Of TaskEditForm)()
        Assert.Equal(target.Subject, editor.SubjectBox.Text)
        Assert.True(editor.DeleteButton.Visible)
        editor.SubjectBox.Text = "Renamed"
        editor.OkButton.PerformClick()
        ' Saving an edit updates the task where it stands rather than appending a new one.
        Assert.Equal("Renamed", AppState.Database.Tasks(3).Subject)
        Assert.Equal(3, AppState.Database.Tasks(3).Order)

        Dim id As String = AppState.Database.Tasks(3).ID
        GanttHelpers.OpenOrActivateForm(GLOBAL_DEFS.FORMS.TASKEDITOR, True, True, id)
        ' Delete asks first, and answering Yes removes the task, leaving eight of nine.
        Assert.True(AnswerMessageBox("Yes", Sub() FindForm(Of TaskEditForm)().DeleteButton.PerformClick()))
        Assert.Equal(8, AppState.Database.Tasks.Count)
        Assert.DoesNotContain(AppState.Database.Tasks, Function(t) t.ID = id)
    End Sub

End Class
