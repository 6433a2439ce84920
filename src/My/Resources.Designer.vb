Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this module.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GANTT3.NORREMEX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>The end of the logo window's title.</summary>
        Friend ReadOnly Property r_008() As String
            Get
                Return ResourceManager.GetString("r_008", resourceCulture)
            End Get
        End Property

        '''<summary>The logo's open dialog filter.</summary>
        Friend ReadOnly Property r_054() As String
            Get
                Return ResourceManager.GetString("r_054", resourceCulture)
            End Get
        End Property

        '''<summary>The settings file's name, appended to AppState.SettingsPath.</summary>
        Friend ReadOnly Property r_055() As String
            Get
                Return ResourceManager.GetString("r_055", resourceCulture)
            End Get
        End Property

        '''<summary>The text shown when an image can't be scaled.</summary>
        Friend ReadOnly Property r_056() As String
            Get
                Return ResourceManager.GetString("r_056", resourceCulture)
            End Get
        End Property

        '''<summary>The caption shown when an image can't be scaled.</summary>
        Friend ReadOnly Property r_057() As String
            Get
                Return ResourceManager.GetString("r_057", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
