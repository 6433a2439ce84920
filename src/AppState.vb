''' <summary>
''' The program's shared state: working folders, the open project, the settings, the splash and
''' main windows, the default colours and the recent-files queue.
''' </summary>
Friend Module AppState

    Public FilePath As String = String.Empty
    Public BackupPath As String = String.Empty
    Public ServerName As String = String.Empty
    Public UserName As String = String.Empty
    Public ProfileName As String = String.Empty
    Public ConnectionText As String = String.Empty
    Public SettingsPath As String = String.Empty
    Public TemplatePath As String = String.Empty
    Public ExportPath As String = String.Empty
    Public ImportPath As String = String.Empty
    Public ReportPath As String = String.Empty
    Public TempPath As String = String.Empty

    ''' <summary>The open project; it exists before Main runs.</summary>
    Public Database As New clsCLASSES.clsDATABASE
    ''' <summary>The settings; replaced when the settings file is read.</summary>
    Public Config As New clsCLASSES.clsCONFIG

    ''' <summary>The splash window.</summary>
    Public SplashForm As AboutForm
    ''' <summary>The main window, parent of every MDI child.</summary>
    Public MainForm As Notifier

    Public BackgroundColor As Color = Color.Gainsboro
    ''' <summary>The colour of the next new task.</summary>
    Public NewTaskColor As Color = Color.DodgerBlue
    ''' <summary>The colour of the next new resource.</summary>
    Public NewResourceColor As Color = Color.FromArgb(0, 148, 255)

    ''' <summary>The recent files, oldest first.</summary>
    Public RecentFiles As New Queue(Of String)
    ''' <summary>How many recent files are kept.</summary>
    Public MaxRecentFiles As Integer = 5

End Module
