' Starts a Windows Forms application. It builds a set of folder paths under the startup folder
' into shared AppState, ensures each folder and resets the database. It then wires process, thread
' and session events, sets the thread culture, shows a splash form and runs the main form's
' message loop. Cleanup resets the database again once that loop returns. Exceptions reaching the
' two exception handlers are reported in a message box.
Imports Microsoft.Win32
Imports System.Threading

Friend NotInheritable Class Program
    Private Shared Sub InitializePaths()
        ' Every later path is FilePath plus a resource suffix, so FilePath must be assigned before
        ' the others.
        AppState.FilePath = Application.StartupPath & ResourceStrings.GetString(576367095)
        AppState.BackupPath = AppState.FilePath & ResourceStrings.GetString(576366863)
        AppState.ServerName = AppState.FilePath & ResourceStrings.GetString(576366875)
        AppState.UserName = AppState.FilePath & ResourceStrings.GetString(576366871)
        AppState.ProfileName = AppState.FilePath & ResourceStrings.GetString(576366886)
        AppState.ConnectionText = AppState.FilePath & ResourceStrings.GetString(576366903)
        AppState.SettingsPath = AppState.FilePath & ResourceStrings.GetString(576366915)
        AppState.TemplatePath = AppState.FilePath & ResourceStrings.GetString(576366943)
        AppState.ExportPath = AppState.FilePath & ResourceStrings.GetString(576366952)
        AppState.ImportPath = AppState.FilePath & ResourceStrings.GetString(576366969)
        AppState.ReportPath = AppState.FilePath & ResourceStrings.GetString(576366730)
        AppState.TempPath = AppState.FilePath & ResourceStrings.GetString(576366745)
        ' The folder calls run only after every path field is assigned, and before the database
        ' reset that ends path setup.
        GanttHelpers.EnsureDirectory(AppState.UserName)
        GanttHelpers.EnsureDirectory(AppState.BackupPath)
        GanttHelpers.EnsureDirectory(AppState.ServerName)
        GanttHelpers.EnsureDirectory(AppState.UserName)
        GanttHelpers.EnsureDirectory(AppState.ProfileName)
        GanttHelpers.EnsureDirectory(AppState.ConnectionText)
        GanttHelpers.EnsureDirectory(AppState.SettingsPath)
        GanttHelpers.EnsureDirectory(AppState.TemplatePath)
        GanttHelpers.EnsureDirectory(AppState.ExportPath)
        GanttHelpers.EnsureDirectory(AppState.ImportPath)
        GanttHelpers.EnsureDirectory(AppState.ReportPath)
        GanttHelpers.EnsureDirectory(AppState.TempPath)
        AppState.Database.Reset()
    End Sub

    <STAThread()>
    Friend Shared Function Main(ByVal args As String()) As Integer
        ' Path setup runs before the handlers below are attached, so an exception thrown there
        ' goes to neither OnThreadException nor OnUnhandledException.
        InitializePaths()
        Application.EnableVisualStyles()
        ' This setting must be applied before any window is created, which is why it precedes the
        ' splash form.
        Application.SetCompatibleTextRenderingDefault(False)
        Application.DoEvents()
        ' OnExit is attached to both ProcessExit and ApplicationExit.
        AddHandler AppDomain.CurrentDomain.ProcessExit, New EventHandler(AddressOf OnExit)
        AddHandler AppDomain.CurrentDomain.UnhandledException, New UnhandledExceptionEventHandler(AddressOf OnUnhandledException)
        ' ThreadException receives exceptions raised on the UI message loop, while
        ' UnhandledException covers the rest of the application domain.
        AddHandler Application.ThreadException, New ThreadExceptionEventHandler(AddressOf OnThreadException)
        AddHandler Application.Idle, New EventHandler(AddressOf OnIdle)
        AddHandler Application.ApplicationExit, New EventHandler(AddressOf OnExit)
        AddHandler SystemEvents.SessionEnding, New SessionEndingEventHandler(AddressOf OnSessionEnding)
        If args.Length > 0 Then
        End If
        ' Both culture and UI culture come from the same resource name and apply to this thread
        ' only, so they govern forms created on it afterwards.
        Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture(ResourceStrings.GetString(576366762))
        Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.CreateSpecificCulture(ResourceStrings.GetString(576366762))
        AppState.SplashForm = New AboutForm()
        AppState.SplashForm.StartPosition = FormStartPosition.CenterScreen
        ' Show is modeless. The DoEvents that follows lets the splash paint before the main form
        ' is constructed.
        AppState.SplashForm.Show()
        Application.DoEvents()
        AppState.MainForm = New Notifier()
        ' Run blocks until the main form closes. Cleanup then runs and Main returns 0.
        Application.Run(AppState.MainForm)
        Cleanup()
        Return 0
    End Function

    Private Shared Sub Cleanup()
        ' This is the same reset performed at the end of InitializePaths.
        AppState.Database.Reset()
    End Sub

    Private Shared Sub OnThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Dim message As New System.Text.StringBuilder(String.Empty)
        message.AppendLine(ResourceStrings.GetString(576366758))
        message.AppendLine(ResourceStrings.GetString(576366786))
        message.AppendLine(ResourceStrings.GetString(576366758))

        ' If reading Message or Source throws, the Catch swallows it. The Finally still appends
        ' the closing separator and shows the box with whatever lines were built.
        Try
            message.AppendLine(ResourceStrings.GetString(576366831) & e.Exception.Message)
            message.AppendLine(ResourceStrings.GetString(576366837) & e.Exception.Source)
        Catch ex As Exception
        Finally
            message.AppendLine(ResourceStrings.GetString(576366758))
            MessageBox.Show(message.ToString(), ResourceStrings.GetString(576361866), MessageBoxButtons.OK)
        End Try
    End Sub

    Private Shared Sub OnUnhandledException(ByVal sender As Object, ByVal e As System.UnhandledExceptionEventArgs)
        Dim message As New System.Text.StringBuilder(String.Empty)
        Dim exception As System.Exception = CType(e.ExceptionObject, System.Exception)
        message.AppendLine(ResourceStrings.GetString(576366758))
        ' The layout matches OnThreadException: a separator, a heading and a separator, then
        ' message and source. Only the heading string differs.
        message.AppendLine(ResourceStrings.GetString(576366611))
        message.AppendLine(ResourceStrings.GetString(576366758))

        Try
            message.AppendLine(ResourceStrings.GetString(576366831) & exception.Message)
            message.AppendLine(ResourceStrings.GetString(576366837) & exception.Source)
        Catch ex As Exception
        Finally
            message.AppendLine(ResourceStrings.GetString(576366758))
            MessageBox.Show(message.ToString(), ResourceStrings.GetString(576361866), MessageBoxButtons.OK)
        End Try
    End Sub

    Private Shared Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Shared Sub OnExit(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Shared Sub OnSessionEnding(ByVal sender As Object, ByVal e As SessionEndingEventArgs)
        ' SessionEndReasons separates a user logoff from a system shutdown.
        If e.Reason = SessionEndReasons.Logoff Then
        Else
            If e.Reason = SessionEndReasons.SystemShutdown Then
            End If
        End If
    End Sub
End Class
