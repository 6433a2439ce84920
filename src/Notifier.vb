''' <summary>
''' The main window: an MDI container whose menu reaches the project file and every window.
''' </summary>
Friend NotInheritable Class Notifier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilt by FillRecentMenu from AppState.RecentFiles when the window loads and after each
    ''' successful open or save.
    ''' </summary>
    Private ReadOnly RecentMenu As New ToolStripMenuItem("Recent files")
    Private ReadOnly SearchBox As New ToolStripTextBox("SearchBox")

    Public Sub New()
        Dim fileMenu As New ToolStripMenuItem("File")
        fileMenu.DropDownItems.Add("New", Nothing, AddressOf NewProject)
        fileMenu.DropDownItems.Add("Open...", Nothing, AddressOf OpenProject)
        fileMenu.DropDownItems.Add("Save...", Nothing, AddressOf SaveProject)
        fileMenu.DropDownItems.Add(RecentMenu)
        fileMenu.DropDownItems.Add("Sample tasks", Nothing, AddressOf AddSampleTasks)
        fileMenu.DropDownItems.Add("Exit", Nothing, Sub() Me.Close())

        Dim windowsMenu As New ToolStripMenuItem("Windows")
        AddWindowItem(windowsMenu, "Gantt chart", GLOBAL_DEFS.FORMS.GANTT, String.Empty)
        ' Tasks and Resources open the same list window and differ only in the Tag passed along,
        ' so OpenWindow closes a list whose Tag is the other mode before opening this one.
        AddWindowItem(windowsMenu, "Tasks", GLOBAL_DEFS.FORMS.TASKLIST, ResourceStrings.GetText(576358671))
        AddWindowItem(windowsMenu, "Resources", GLOBAL_DEFS.FORMS.TASKLIST, ResourceStrings.GetText(576358697))
        AddWindowItem(windowsMenu, "New task", GLOBAL_DEFS.FORMS.TASKEDITOR, String.Empty)
        AddWindowItem(windowsMenu, "New resource", GLOBAL_DEFS.FORMS.RESOURCEEDITOR, String.Empty)
        AddWindowItem(windowsMenu, "Resource chart", GLOBAL_DEFS.FORMS.RESOURCECHART, String.Empty)
        AddWindowItem(windowsMenu, "Dashboard", GLOBAL_DEFS.FORMS.DASHBOARD, String.Empty)
        AddWindowItem(windowsMenu, "Notes", GLOBAL_DEFS.FORMS.NOTES, String.Empty)
        AddWindowItem(windowsMenu, "Logo", GLOBAL_DEFS.FORMS.LOGO, String.Empty)
        AddWindowItem(windowsMenu, "Tool window", GLOBAL_DEFS.FORMS.TOOLWINDOW, String.Empty)
        AddWindowItem(windowsMenu, "Database", GLOBAL_DEFS.FORMS.DATABASE, String.Empty)
        AddWindowItem(windowsMenu, "View 09", GLOBAL_DEFS.FORMS.VIEW09, String.Empty)
        AddWindowItem(windowsMenu, "View 12", GLOBAL_DEFS.FORMS.VIEW12, String.Empty)
        AddWindowItem(windowsMenu, "Report", GLOBAL_DEFS.FORMS.REPORT, String.Empty)
        AddWindowItem(windowsMenu, "About", GLOBAL_DEFS.FORMS.ABOUT, String.Empty)

        ' Enter in the search box lists the tasks whose subject holds its text. Mono sizes an empty
        ' box to no width at all, so it gets a minimum one.
        SearchBox.TextBox.MinimumSize = New System.Drawing.Size(150, 0)
        AddHandler SearchBox.KeyDown, AddressOf Search

        Dim mainMenu As New MenuStrip()
        mainMenu.Items.AddRange(New ToolStripItem() {fileMenu, windowsMenu, New ToolStripLabel("Search"), SearchBox})
        Me.MainMenuStrip = mainMenu
        Me.Controls.Add(mainMenu)
        Me.IsMdiContainer = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Notifier"
        Me.Text = "Project planner"
    End Sub

    Private Sub AddWindowItem(ByVal menu As ToolStripMenuItem, ByVal caption As String, ByVal formName As String, ByVal tag As String)
        ' Each lambda keeps its own formName and tag, so every item opens the window it was added
        ' for.
        menu.DropDownItems.Add(caption, Nothing, Sub() OpenWindow(formName, tag))
    End Sub

    ''' <summary>
    ''' The list window takes its mode from its Tag once, when it loads, so a list open in another
    ''' mode closes first and opens afresh; the other windows are just brought forward.
    ''' </summary>
    Private Sub OpenWindow(ByVal formName As String, ByVal tag As String)
        For Each child As Form In Me.MdiChildren
            ' Only a list whose Tag differs from the requested tag is closed. A list with no Tag
            ' never equals a tag string, so it closes too.
            If child.Name = GLOBAL_DEFS.FORMS.TASKLIST AndAlso formName = GLOBAL_DEFS.FORMS.TASKLIST AndAlso Not tag.Equals(child.Tag) Then child.Close()
        Next
        GanttHelpers.OpenOrActivateForm(formName, True, True, tag)
    End Sub

    Private Sub Notifier_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = Resources2.GetIcon1()
        ' The settings are read only when this file exists; otherwise AppState.Config keeps the
        ' values it was created with.
        Dim settingsFile As String = AppState.SettingsPath & My.Resources.r_055
        If IO.File.Exists(settingsFile) Then GanttHelpers.LoadConfig(settingsFile, AppState.Config)
        ' LoadRecentFileList has to run before FillRecentMenu, which only copies what
        ' AppState.RecentFiles already holds.
        GanttHelpers.LoadRecentFileList()
        FillRecentMenu()
    End Sub

    Private Sub Notifier_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The splash stays up until the main window is first shown, so AppState.SplashForm must be
        ' set by then.
        AppState.SplashForm.Close()
    End Sub

    Private Sub FillRecentMenu()
        ' Cleared first so that refilling after each open or save doesn't add the same files
        ' again.
        RecentMenu.DropDownItems.Clear()
        ' The queue is oldest first, so the oldest file becomes the top item of the menu.
        For Each recentFile As String In AppState.RecentFiles
            ' Each lambda captures the loop variable of its own iteration, so a click opens that
            ' item's file and not the last one.
            RecentMenu.DropDownItems.Add(recentFile, Nothing, Sub() OpenFile(recentFile))
        Next
    End Sub

    Private Sub NewProject(sender As Object, e As EventArgs)
        ' Reset works on the existing AppState.Database object, so the open windows are left open
        ' here, unlike in OpenFile.
        AppState.Database.Reset()
        AppState.Database.Update("NEW")
    End Sub

    Private Sub AddSampleTasks(sender As Object, e As EventArgs)
        GanttHelpers.SeedSampleTasks()
        AppState.Database.Update("SAMPLE")
    End Sub

    Private Sub OpenProject(sender As Object, e As EventArgs)
        Using dialog As New OpenFileDialog With {.InitialDirectory = AppState.ImportPath}
            If dialog.ShowDialog(Me) = DialogResult.OK Then OpenFile(dialog.FileName)
        End Using
    End Sub

    Private Sub SaveProject(sender As Object, e As EventArgs)
        Using dialog As New SaveFileDialog With {.InitialDirectory = AppState.ExportPath}
            If dialog.ShowDialog(Me) = DialogResult.OK Then SaveFile(dialog.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' The open windows listen to the project object that is replaced here, so they close first.
    ''' </summary>
    Private Sub OpenFile(ByVal fileName As String)
        ' Every child closes before the load starts, even if the load then fails.
        For Each child As Form In Me.MdiChildren
            child.Close()
        Next
        ' The recent list and its menu change only when the load reports success; SaveFile does
        ' the same after saving.
        If GanttHelpers.LoadDatabase(fileName, AppState.Database) Then
            GanttHelpers.SaveRecentFileList(fileName)
            FillRecentMenu()
        End If
    End Sub

    Private Sub SaveFile(ByVal fileName As String)
        If GanttHelpers.SaveDatabase(fileName, AppState.Database) Then
            GanttHelpers.SaveRecentFileList(fileName)
            FillRecentMenu()
        End If
    End Sub

    Private Sub Search(sender As Object, e As KeyEventArgs)
        ' The search text becomes the list's Tag, so a new search closes a list showing other
        ' results and reopens it, while repeating the same text keeps the open list.
        If e.KeyCode = Keys.Enter AndAlso SearchBox.Text <> String.Empty Then
            OpenWindow(GLOBAL_DEFS.FORMS.TASKLIST, SearchBox.Text)
        End If
    End Sub

End Class
