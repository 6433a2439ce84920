'''<summary>
'''  A strongly-typed resource module, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module Resources2

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this module.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("plaingantt.Resources", GetType(Resources2).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for all resource lookups of this module.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture for all
    '''  resource lookups of this module.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetGantt() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Gantt", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized string.
    '''</summary>
    Friend Function GetGanttForNetDescription() As String
        Return GetResourceManager().GetString("GanttForNetDescription", resourceCulture)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Icon.
    '''</summary>
    Friend Function GetGanttIcon() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject("GanttIcon", resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Icon.
    '''</summary>
    Friend Function GetIcon1() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject("Icon1", resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetIcon48W() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Icon48W", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetIcon48X() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Icon48X", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetIcon48Z() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("Icon48Z", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetTaskAdd() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("task_add", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetTaskAddMilestone() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("task_add_milestone", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetTaskDelete() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("task_delete", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetTaskMoveDown() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("task_move_down", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetTaskMoveDownHier() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject("task_move_down_hier", resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Module
