''' <summary>
''' Names shared across the program.
''' </summary>
Friend Module GLOBAL_DEFS

    ''' <summary>The resource under which tasks with no resource of their own are totalled.</summary>
    Public Const STANDARD_DUMMY_RESOURCE_NAME As String = "Unknown"
    ''' <summary>The type given to the sample tasks.</summary>
    Public Const STANDARD_TASK_TYPE As String = "0"

    ''' <summary>
    ''' The windows that OpenOrActivateForm knows, each by the Name that the window carries, so an
    ''' open one is found again.
    ''' </summary>
    Friend NotInheritable Class FORMS
        Public Const ABOUT As String = "frm_ABOUT"
        Public Const LOGO As String = "frm_LOGO"
        Public Const DASHBOARD As String = "g"
        Public Const RESOURCECHART As String = "frmGRAPH"
        Public Const NOTES As String = "FRMSHOWNOTE"
        Public Const DATABASE As String = "DatabaseForm"
        Public Const VIEW09 As String = "ViewForm09"
        Public Const VIEW12 As String = "ViewForm12"
        Public Const REPORT As String = "DetailForm"
        Public Shared ReadOnly GANTT As String = ResourceStrings.GetText(576356724)
        Public Shared ReadOnly TASKLIST As String = ResourceStrings.GetText(576358883)
        Public Shared ReadOnly TOOLWINDOW As String = ResourceStrings.GetText(576368282)
        Public Shared ReadOnly TASKEDITOR As String = ResourceStrings.GetText(576356377)
        Public Shared ReadOnly RESOURCEEDITOR As String = ResourceStrings.GetText(576360152)
    End Class

    Friend NotInheritable Class SYSTEM_SETTING_ITEM_NAME
        Public Const PROJECT As String = "PROJECT"
        Public Const TASKS As String = "TASKS"
        Public Const LINKS As String = "LINKS"
        Public Const PROJECT_MONITORORDER As String = "PROJECT_MONITORORDER"
        Public Const TASK_MONITORORDER As String = "TASK_MONITORORDER"
        Public Const LINK_MONITORORDER As String = "LINK_MONITORORDER"
        ''' <summary>Appended to AppState.SettingsPath, which ends without a separator.</summary>
        Public Const RECENT_MENU_FILE_NAME As String = "/recent.txt"
    End Class

End Module
