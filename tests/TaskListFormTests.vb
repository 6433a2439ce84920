''' <summary>
''' Checks TaskListForm's three modes over the sample project: tasks and resources from the Windows
''' menu, and search results from the main menu strip's text box. Each mode fills ListGrid from
''' AppState.Database. Clicks and double clicks open the matching editor, and an open list refills
''' when the database raises Update.
''' </summary>
Public Class TaskListFormTests
    Implements IDisposable

    Public Sub New()
        OpenMainWindow()
        ClickMenu("File", "Sample tasks")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    Private Function IdColumn() As String
        ' The ID column is looked up by the ResourceStrings text it is named with.
        Return ResourceStrings.GetText(576358738)
    End Function

    <Fact>
    Public Sub Task_mode_lists_the_tasks_moves_the_clicked_one_and_edits_on_double_click()
        ClickMenu("Windows", "Tasks")
        Dim list As TaskListForm = FindForm(Of TaskListForm)()
        Assert.Equal(9, list.ListGrid.Rows.Count)
        Assert.True(list.UpButton.Visible)
        Dim first As String = AppState.Database.Tasks(0).ID
        ' A cell click selects the task that Down then moves.
        Raise(list.ListGrid, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        list.DownButton.PerformClick()
        Assert.Equal(first, AppState.Database.Tasks(1).ID)
        ' The move reaches both the database and the grid's row 1.
        Assert.Equal(first, list.ListGrid.Item(IdColumn(), 1).Value)

        Raise(list.ListGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 2))
        ' The editor's Tag holds the ID of the task it edits.
        Assert.Equal(AppState.Database.Tasks(2).ID, FindForm(Of TaskEditForm)().Tag)
    End Sub

    <Fact>
    Public Sub Resource_mode_lists_the_resources_and_edits_on_double_click()
        ClickMenu("Windows", "Resources")
        Dim list As TaskListForm = FindForm(Of TaskListForm)()
        Assert.Equal(2, list.ListGrid.Rows.Count)
        Assert.False(list.UpButton.Visible)
        Raise(list.ListGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 1))
        Dim editor As ResourceEditor = FindForm(Of ResourceEditor)()
        Assert.Equal(AppState.Database.Resources(1).Name, editor.ResourceNameTextBox.Text)
    End Sub

    <Fact>
    Public Sub Search_mode_lists_the_matching_subjects_and_a_click_opens_the_task()
        AppState.Database.Tasks(4).Subject = "Write the manual"
        Dim searchBox As ToolStripTextBox = AppState.MainForm.MainMenuStrip.Items.OfType(Of ToolStripTextBox)().Single()
        searchBox.Text = "Manual"
        ' Enter runs the search, and "Manual" matches "Write the manual", so matching ignores
        ' case.
        Raise(searchBox.TextBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Dim list As TaskListForm = FindForm(Of TaskListForm)()
        Assert.Equal(1, list.ListGrid.Rows.Count)
        Assert.False(list.UpButton.Enabled)
        ' In search mode a single click, not a double click, opens the task editor.
        Raise(list.ListGrid, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal(AppState.Database.Tasks(4).ID, FindForm(Of TaskEditForm)().Tag)
    End Sub

    <Fact>
    Public Sub The_menu_and_the_search_box_reopen_an_open_list_in_their_own_mode()
        Dim searchBox As ToolStripTextBox = AppState.MainForm.MainMenuStrip.Items.OfType(Of ToolStripTextBox)().Single()
        ClickMenu("Windows", "Tasks")
        Assert.Equal(9, FindForm(Of TaskListForm)().ListGrid.Rows.Count)
        ClickMenu("Windows", "Resources")
        Dim list As TaskListForm = FindForm(Of TaskListForm)()
        Assert.Equal({"Commercial", "Programmer"}, list.ListGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(ResourceStrings.GetText(576358761)).Value))
        ClickMenu("Windows", "Resources")
        ' Choosing the mode already shown keeps the same window.
        Assert.Same(list, FindForm(Of TaskListForm)())

        Assert.True(searchBox.Width > 0)
        searchBox.Text = "task 1"
        Raise(searchBox.TextBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        list = FindForm(Of TaskListForm)()
        ' "task 1" matches only "Task 1" among the samples, and the search reuses the open list
        ' instead of opening a second one.
        Assert.Equal("Task 1", list.ListGrid.Rows.Cast(Of DataGridViewRow)().Single().Cells(ResourceStrings.GetText(576358445)).Value)
        Assert.Single(Application.OpenForms.OfType(Of TaskListForm)())
    End Sub

    <Fact>
    Public Sub The_list_follows_project_changes_and_Print_opens_the_report_window()
        ClickMenu("Windows", "Tasks")
        Dim list As TaskListForm = FindForm(Of TaskListForm)()
        AppState.Database.Tasks.RemoveAt(0)
        AppState.Database.Update("TEST")
        ' Removing a task and calling Update refills the open list.
        Assert.Equal(8, list.ListGrid.Rows.Count)
        list.PrintButton.PerformClick()
        Assert.NotNull(FindForm(Of DetailForm)())

        list.Close()
        list.ListGrid.Rows.Clear()
        AppState.Database.Update("TEST")
        ' A closed list stops following Update, so the cleared grid stays empty.
        Assert.Equal(0, list.ListGrid.Rows.Count)
    End Sub

End Class
