Friend Class TaskListForm

#Region " "

    Private strTaskUID As String = String.Empty
    Private strResourceUID As String = String.Empty
    ''' <summary>
    ''' Upper-cased Tag: one of the two mode values, the search text, or empty.
    ''' </summary>
    Private strWindowType As String = String.Empty

    Public Sub New()
        InitializeComponent()

        AddHandler Me.FormClosed, AddressOf TaskListForm_FormClosed
    End Sub

    ''' <summary>
    ''' Matching is case-insensitive and returns a snapshot list. The search text and every task's
    ''' Subject must be non-null, or ToLower throws.
    ''' </summary>
    Public Sub FilterTasks(ByVal pstrSUBJECT As String)
        'search all tasks whose subject contains 'pstrSUBJECT'
        Dim mobjList = (From t As clsCLASSES.clsTASK In AppState.Database.Tasks Where t.Subject.ToLower.Contains(pstrSUBJECT.ToLower) Select t).ToList

        'show a list of Subject in ListGrid
        ShowListOfTask(mobjList)

        ' Only Enabled changes here, so in search mode the buttons keep their designer visibility
        ' but cannot be used. Reordering is offered only in task mode.
        UpButton.Enabled = False
        DownButton.Enabled = False
    End Sub

#End Region

#Region "Form Controls"

    Private Sub TaskListForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'set the icon 
        Me.Icon = Resources2.GetIcon1()

        ' Task, resource and search modes replace this title in SetWindowSide. It stays only when
        ' the window type is empty.
        Me.Text = GanttHelpers.BuildAboutText() & ResourceStrings.GetText(576358909)
        'use the same color as window color's project for this windows
        Me.BackColor = AppState.BackgroundColor
        ' Processes pending window messages so the new colour is painted before the grid is
        ' filled.
        Application.DoEvents()

        'sub the modifications on the GANTT for call the sub "Update" and autoupdate
        AddHandler AppState.Database.PropertyChanged, AddressOf GANTTInstance_PropertyChanged

        ' Selections from an earlier load are dropped.
        strTaskUID = String.Empty
        strResourceUID = String.Empty

        Try
            ' Tag holds the window type. A missing Tag makes ToString throw, which leaves the type
            ' empty, and SetWindowSide then does nothing. ToUpper also upper-cases search text,
            ' but FilterTasks lower-cases both sides, so matching still ignores case.
            strWindowType = Me.Tag.ToString.ToUpper
        Catch ex As Exception
            strWindowType = String.Empty
        End Try

        'set the Window side : TASK / RESOURCE / UNKNOW
        SetWindowSide()

    End Sub

    ''' <summary>
    ''' Two fixed values pick task or resource mode. Any other non-empty value is taken as search
    ''' text. Runs on load and again on every database PropertyChanged.
    ''' </summary>
    Private Sub SetWindowSide()
        'if the user open this window from the "TASKS's tab", show a list of tasks and download / upload for set the order
        If strWindowType = ResourceStrings.GetText(576358671) Then
            UpButton.Visible = True
            DownButton.Visible = True

            Me.Text = GanttHelpers.BuildAboutText() & ResourceStrings.GetText(576358661)

            'show the list of tasks
            ShowListOfTask(AppState.Database.Tasks)

            'if the user open this window from the "RESOURCES's tab", show a list of resources and NOT  "download / upload" to set the order
        ElseIf strWindowType = ResourceStrings.GetText(576358697) Then
            UpButton.Visible = False
            DownButton.Visible = False

            Me.Text = GanttHelpers.BuildAboutText() & ResourceStrings.GetText(576358695)

            'show the list of resources
            ShowListOfResource(AppState.Database.Resources)
        Else
            ' Empty type means no Tag was given. The grid stays empty and no mode is applied.
            If strWindowType = String.Empty Then
                Exit Sub
            End If

            Me.Text = GanttHelpers.BuildAboutText() & ResourceStrings.GetText(576358735)
            'if the user search a task then show a list of tasks and NOT "download / upload" 
            FilterTasks(strWindowType)
        End If
    End Sub

    ''' <summary>
    ''' Every change to the database rebuilds the whole grid, columns included. This drops the row
    ''' selection and any column order the user dragged, but keeps strTaskUID. In search mode the
    ''' same search text is applied again.
    ''' </summary>
    Private Sub GANTTInstance_PropertyChanged(sender As System.Object, e As System.EventArgs)
        SetWindowSide()
    End Sub

    Private Sub TaskListForm_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs)
        RemoveHandler AppState.Database.PropertyChanged, AddressOf GANTTInstance_PropertyChanged
        Me.Dispose(True)
    End Sub

#End Region

#Region "Liste des tasks"

    'Show a list of resources in ListGrid
    Private Sub ShowListOfResource(ByVal pList As List(Of clsCLASSES.clsRESOURCE))
        Dim n As Integer = 0
        Dim objRESOURCE As clsCLASSES.clsRESOURCE

        ' Columns are cleared and added again on every call because the task and resource layouts
        ' differ. This means AddGridColumn always starts from an empty column set.
        ListGrid.SuspendLayout()
        ListGrid.Rows.Clear()
        ' Every layout must keep the column named GetText(576358738) holding the ID. The click
        ' handlers and the Up/Down reselection look the ID up by that column name.
        ListGrid.Columns.Clear()

        ' verifie si les collones existe  
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358738), ResourceStrings.GetText(576358738), 100, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358761), ResourceStrings.GetText(576358758), 200, True)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358775), ResourceStrings.GetText(576358528), 50, True)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358544), String.Empty, 50, False)

        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358573), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358585), String.Empty, 50, False)

        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358582), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358592), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358612), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358628), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358408), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358426), String.Empty, 50, False)

        n = 0
        For Each objRESOURCE In pList
            ' ajoute la ligne 
            n = ListGrid.Rows.Add

            ' rempli chaque collone
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358738)).Value = objRESOURCE.ID
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358761)).Value = objRESOURCE.Name

            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358775)).Value = objRESOURCE.UnitCost.ToString
            n += 1
        Next

        ListGrid.ResumeLayout()
    End Sub

    'show a list of task in ListGrid. if they are 2 iduid for task then shows a indentation between this task
    Private Sub ShowListOfTask(ByVal pList As List(Of clsCLASSES.clsTASK))
        Dim n As Integer = 0
        Dim objTASK As clsCLASSES.clsTASK

        ' The same rebuild as the resource list. Row indexes start again from 0 on every call.
        ListGrid.SuspendLayout()
        ListGrid.Rows.Clear()
        ListGrid.Columns.Clear()

        'verifie si les collones existe  ou ajoute les
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358738), ResourceStrings.GetText(576358738), 100, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358423), ResourceStrings.GetText(576358423), 100, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358445), ResourceStrings.GetText(576358445), 100, True)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358463), ResourceStrings.GetText(576358479), 100, True)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358494), ResourceStrings.GetText(576358494), 100, True)

        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358511), ResourceStrings.GetText(576358521), 100, True)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360330), ResourceStrings.GetText(576360344), 50, True)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360360), ResourceStrings.GetText(576360360), 100, True)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358758), ResourceStrings.GetText(576358758), 100, True)

        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360377), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358544), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360392), String.Empty, 50, False)

        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360410), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360404), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360416), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358585), String.Empty, 50, False)

        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576358426), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360444), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360204), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360216), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360212), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360229), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360245), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360256), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360272), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360293), String.Empty, 50, False)
        GanttHelpers.AddGridColumn(ListGrid, ResourceStrings.GetText(576360310), String.Empty, 50, False)

        n = 0
        For Each objTASK In pList
            ' ajoute la ligne 
            n = ListGrid.Rows.Add

            ' rempli chaque collone
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358738)).Value = objTASK.ID
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358423)).Value = objTASK.IDP
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358445)).Value = objTASK.Subject
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358463)).Value = objTASK.StartDate
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358494)).Value = objTASK.Duration.ToString
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358511)).Value = objTASK.EndDate
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576360330)).Value = objTASK.IsMilestone.ToString
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576360360)).Value = (objTASK.Progress.ToString & ResourceStrings.GetText(576360076))
            ListGrid.Rows(n).Cells(ResourceStrings.GetText(576358758)).Value = objTASK.Resource


            n += 1
        Next

        ListGrid.ResumeLayout()
    End Sub

#End Region

#Region "Frmprint"

    'This functions generate a string for file HTML

    Private Function GenerateHTMLString() As String
        Dim logoimg As System.Drawing.Image
        Dim html As New System.Text.StringBuilder

        ReportWriter.AppendReportHeader(html, ResourceStrings.GetText(576356516))

        'define a logo.
        logoimg = AppState.Config.Logo

        ' When the window type matches neither value, no image section is written. Header, grid
        ' and footer are always written, in that order.
        If strWindowType = ResourceStrings.GetText(576360068) Then
            ReportWriter.AppendImageSection(html, AppState.Database.Name, ResourceStrings.GetText(576360092), logoimg)
        ElseIf strWindowType = ResourceStrings.GetText(576360100) Then
            ReportWriter.AppendImageSection(html, AppState.Database.Name, ResourceStrings.GetText(576360124), logoimg)
        End If

        'load the ListGrid in a variable HTML called "html"
        ReportWriter.AppendGridReport(html, ListGrid)
        ReportWriter.AppendReportFooter(html)

        Return html.ToString
    End Function

#End Region

#Region "ListGrid Events"

    ''' <summary>
    ''' RowIndex -1 is the column header row. A single click only records the ID in task or resource
    ''' mode, but in search mode it opens the task's form at once.
    ''' </summary>
    Private Sub ListGrid_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListGrid.CellClick
        Dim s As String
        Dim n As Integer = 0
        s = String.Empty

        'if the row Index is -1 
        If e.RowIndex = -1 Then Exit Sub

        'save for the curent selected ROW (n = e.RowIndex)
        n = e.RowIndex

        'get the IDUID task or resource from the ID column
        s = ListGrid.Item(ResourceStrings.GetText(576358738), n).Value.ToString

        'remember the selected task or resource
        If strWindowType = ResourceStrings.GetText(576358671) Then
            strTaskUID = s
        ElseIf strWindowType = ResourceStrings.GetText(576358697) Then
            strResourceUID = s
        ElseIf strWindowType = String.Empty Then
            Exit Sub
        Else
            ' Search mode has no Up/Down, so the clicked ID is passed straight to the task form
            ' instead of being stored.
            GanttHelpers.OpenOrActivateForm(ResourceStrings.GetText(576356377), True, True, s)
        End If
    End Sub

    ''' <summary>
    ''' WinForms raises CellClick before CellDoubleClick, so in search mode the click handler has
    ''' already called OpenOrActivateForm with the same arguments by the time this runs.
    ''' </summary>
    Private Sub ListGrid_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListGrid.CellDoubleClick
        Dim s As String
        Dim n As Integer = 0
        s = String.Empty


        'if the row Index is -1 
        If e.RowIndex = -1 Then Exit Sub

        'save for the curent selected ROW (n = e.RowIndex)
        n = e.RowIndex

        'get the IDUID task or resource from the ID column
        s = ListGrid.Item(ResourceStrings.GetText(576358738), n).Value.ToString

        'edit the task or resource when the user double-clicks its line
        If strWindowType = ResourceStrings.GetText(576358671) Then
            GanttHelpers.OpenOrActivateForm(ResourceStrings.GetText(576356377), True, True, s)
        ElseIf strWindowType = ResourceStrings.GetText(576358697) Then
            GanttHelpers.OpenOrActivateForm(ResourceStrings.GetText(576360152), True, True, s)
        ElseIf strWindowType = String.Empty Then
            Exit Sub
        Else
            GanttHelpers.OpenOrActivateForm(ResourceStrings.GetText(576356377), True, True, s)
        End If

    End Sub

#End Region

#Region "Buttons Events"

    ''' <summary>
    ''' The report is built from the grid's current rows and columns, so it prints exactly what this
    ''' window shows. A new DetailForm opens on each click.
    ''' </summary>
    Private Sub PrintButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintButton.Click
        Dim frmPRINTING As New DetailForm

        'define the html body in Instance of the print window
        frmPRINTING.WebBrowser.DocumentText = GenerateHTMLString()


        frmPRINTING.Show()
    End Sub

    Private Sub UpButton_Click(sender As System.Object, e As System.EventArgs) Handles UpButton.Click
        Dim rowSelected As DataGridViewRow

        ' strTaskUID is set only by a cell click in task mode. Up/Down act on the last clicked
        ' task, and do nothing if no task has been clicked yet.
        If strTaskUID = String.Empty Then Exit Sub

        'This sub change the order of tasks
        GanttHelpers.MoveTask(AppState.Database.Tasks, strTaskUID, ResourceStrings.GetText(576356424))

        'sort the order
        AppState.Database.Tasks.Sort()

        'show a list of task in ListGrid
        ShowListOfTask(AppState.Database.Tasks)

        'reset the selection
        For Each rowSelected In ListGrid.Rows
            ' The grid was just rebuilt, so the previous selection is gone. The moved task is
            ' found again by its ID text.
            If CStr(rowSelected.Cells(ResourceStrings.GetText(576358738)).Value) = strTaskUID Then
                rowSelected.Selected = True
                Exit For
            End If
        Next


        'update the GANTT 
        AppState.Database.Update(ResourceStrings.GetText(576356386))
    End Sub

    Private Sub DownButton_Click(sender As System.Object, e As System.EventArgs) Handles DownButton.Click
        Dim rowSelected As DataGridViewRow

        If strTaskUID = String.Empty Then Exit Sub

        'This sub change the order of tasks
        GanttHelpers.MoveTask(AppState.Database.Tasks, strTaskUID, ResourceStrings.GetText(576356395))

        'sort the order
        AppState.Database.Tasks.Sort()

        'show a list of task in ListGrid
        ShowListOfTask(AppState.Database.Tasks)

        'reset the selection
        For Each rowSelected In ListGrid.Rows
            If CStr(rowSelected.Cells(ResourceStrings.GetText(576358738)).Value) = strTaskUID Then
                rowSelected.Selected = True
                Exit For
            End If
        Next


        'update the GANTT 
        AppState.Database.Update(ResourceStrings.GetText(576356386))
    End Sub

    Private Sub CloseButton_Click(sender As System.Object, e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

#End Region

End Class
