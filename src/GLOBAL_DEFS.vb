''' <summary>
''' Names shared across the program.
''' </summary>
Friend Module GLOBAL_DEFS

    ''' <summary>The resource under which tasks with no resource of their own are totalled.</summary>
    Public Const STANDARD_DUMMY_RESOURCE_NAME As String = "Unknown"
    ''' <summary>The type given to the sample tasks.</summary>
    Public Const STANDARD_TASK_PREDECESSOR_ID As String = "0"

    ''' <summary>
    ''' The windows that OpenOrActivateForm knows, each by the Name that the window carries, so an
    ''' open one is found again.
    ''' </summary>
    Friend NotInheritable Class FORMS
        Public Const PROJECT As String = "frm_ABOUT"
        Public Const TASK As String = "frm_LOGO"
        Public Const PROGRESS As String = "g"
        Public Const RESOURCES As String = "frmGRAPH"
        Public Const THEMES As String = "FRMSHOWNOTE"
        Public Const LINK As String = "DatabaseForm"
        Public Const WORKINGTABLE As String = "ViewForm09"
        Public Const WAITING As String = "ViewForm12"
        Public Const TASKGAP As String = "DetailForm"
        Public Shared ReadOnly EDITTHEME As String = ResourceStrings.GetText(576356724)
        Public Shared ReadOnly CHART As String = ResourceStrings.GetText(576358883)
        Public Shared ReadOnly TASKCOMMAND As String = ResourceStrings.GetText(576368282)
        Public Shared ReadOnly LANGUAGES As String = ResourceStrings.GetText(576356377)
        Public Shared ReadOnly MINICHART As String = ResourceStrings.GetText(576360152)
    End Class

    Friend NotInheritable Class SYSTEM_SETTING_ITEM_NAME
        Public Const PROJECT As String = "PROJECT"
        Public Const TASKS As String = "TASKS"
        Public Const LINKS As String = "LINKS"
        Public Const PROJECT_MONITORORDER As String = "PROJECT_MONITORORDER"
        Public Const TASK_MONITORORDER As String = "TASK_MONITORORDER"
        Public Const LINK_MONITORORDER As String = "LINK_MONITORORDER"
        ''' <summary>Appended to AppState.LogPath, which ends without a separator.</summary>
        Public Const RECENT_MENU_FILE_NAME As String = "/recent.txt"
    End Class

End Module
