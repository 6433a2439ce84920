''' <summary>
''' Drives the running main window through its File menu to check that a project survives saving and
''' reopening, that the recent-file list stays short and free of repeats, that sample tasks continue
''' the numbering, and that an unreadable file is turned away. Each test gets a fresh main window
''' and an empty project in a new temporary folder from OpenMainWindow, and CloseAll shuts every
''' window afterwards. ProjectFile places files in that folder.
''' </summary>
Public Class ProjectFileTests
    Implements IDisposable

    Public Sub New()
        OpenMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    Private Function ProjectFile(ByVal name As String) As String
        Return IO.Path.Combine(AppState.SettingsPath, name)
    End Function

    <Fact>
    Public Sub A_saved_project_comes_back_from_the_recent_files_after_New()
        ClickMenu("File", "Sample tasks")
        ' Umlauts and XML's special characters must come back unchanged through the saved file.
        AppState.Database.Note = "Grüße <&>"
        AppState.Database.Tasks(0).TaskColor = Color.FromArgb(18, 52, 86)
        Dim file As String = ProjectFile("plan.xml")
        ChooseFile(file, "Save", Sub() ClickMenu("File", "Save..."))
        ClickMenu("Windows", "Gantt chart")

        ClickMenu("File", "New")
        Assert.Empty(AppState.Database.Tasks)
        Assert.Equal(0, FindForm(Of GanttForm)().GanttChart.Series(0).Points.Count)

        ClickMenu("File", "Recent files", file)
        ' Loading from the recent list closes the Gantt window that was opened before.
        Assert.Null(FindForm(Of GanttForm)())
        Assert.Equal(9, AppState.Database.Tasks.Count)
        Assert.Equal(2, AppState.Database.Resources.Count)
        Assert.Equal("Grüße <&>", AppState.Database.Note)
        ' Compared as ARGB because Color equality also weighs whether a colour is named.
        Assert.Equal(Color.FromArgb(18, 52, 86).ToArgb(), AppState.Database.Tasks(0).TaskColor.ToArgb())
        Assert.Equal(132.65D, AppState.Database.Resources(1).UnitCost)
        Assert.Equal({file}, AppState.RecentFiles.ToArray())

        ClickMenu("File", "New")
        ChooseFile(file, "Open", Sub() ClickMenu("File", "Open..."))
        Assert.Equal(9, AppState.Database.Tasks.Count)
    End Sub

    <Fact>
    Public Sub The_recent_files_keep_the_newest_without_repeats()
        For i As Integer = 1 To AppState.MaxRecentFiles + 2
            GanttHelpers.SaveRecentFileList(ProjectFile(i & ".xml"))
        Next
        ' With a limit of N, saving 1 to N+2 drops 1 and 2. Saving 4 again neither repeats it nor
        ' moves it, so the list stays 3 to N+2, oldest first.
        GanttHelpers.SaveRecentFileList(ProjectFile("4.xml"))
        GanttHelpers.LoadRecentFileList()
        Dim expected As IEnumerable(Of String) = Enumerable.Range(3, AppState.MaxRecentFiles).Select(Function(i) ProjectFile(i & ".xml"))
        Assert.Equal(expected, AppState.RecentFiles.ToArray())
    End Sub

    <Fact>
    Public Sub Sample_tasks_are_numbered_on_from_the_highest_order()
        AppState.Database.Tasks.Add(New clsTASK("First", Date.Today.ToShortDateString(), 1, 0, 6))
        GanttHelpers.SeedSampleTasks()
        Dim samples As List(Of clsTASK) = AppState.Database.Tasks.Skip(1).ToList()
        ' The existing order 6 makes the nine samples take 7 to 15.
        Assert.Equal(Enumerable.Range(7, 9), samples.Select(Function(t) t.Order))
        Assert.Equal("Task 7", samples(0).Subject)
        Assert.Equal(Date.Today.AddDays(4).ToShortDateString(), CDate(samples(0).EndDate).ToShortDateString())
        Assert.Equal(GLOBAL_DEFS.STANDARD_DUMMY_RESOURCE_NAME, samples(2).Resource)
    End Sub

    <Fact>
    Public Sub A_file_that_is_not_a_project_leaves_the_open_project_alone()
        Dim file As String = ProjectFile("broken.xml")
        IO.File.WriteAllText(file, "<DataBase><Tasks>")
        Dim before As clsDATABASE = AppState.Database
        Assert.False(GanttHelpers.LoadDatabase(file, AppState.Database))
        Assert.Same(before, AppState.Database)
        Assert.False(GanttHelpers.LoadConfig(file, AppState.Config))
    End Sub

End Class
