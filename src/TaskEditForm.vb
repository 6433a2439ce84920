' Provides a dialog that creates or edits one task in the shared AppState.Database.Tasks list. On
' load, the form's Tag holds a task ID. If a task with that ID exists, the form runs in EDIT mode
' and fills its controls from that task; otherwise it runs in NEW mode with default values. OK
' builds a fresh task from the controls, then appends it or replaces the matching entry, and
' Delete removes the matching entry. Every close calls Database.Update. The start date, duration
' and milestone controls keep the end-date picker recomputed through GanttHelpers.AddWorkDays.
Imports GANTT3.NORREMEX.clsCLASSES

Friend Class TaskEditForm
    ''' <summary>
    ''' Holds the upper-cased Tag text and is compared with clsTASK.ID; an empty value means a new
    ''' task.
    ''' </summary>
    Dim ID As String
    ''' <summary>
    ''' Holds "NEW" or "EDIT", set in p_Load and read by bt_OK; with any other value OK changes
    ''' nothing in the list.
    ''' </summary>
    Dim MODE As String
    ''' <summary>
    ''' In EDIT mode this refers to the stored task found by p_Load; SAVE_TASK replaces it with a
    ''' new object built from the controls.
    ''' </summary>
    Dim Current_Task As clsTASK = Nothing
    Private Sub bt_CLOSE(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets defaults for a new task: the "UNASSIGNED" entry is selected, duration is 1, and the
    ''' colour comes from AppState.NewTaskColor, which bt_OK updates.
    ''' </summary>
    Private Sub LOAD_RESOURCE()
        ResourceCombo.Items.Clear()
        ResourceCombo.Items.Add("UNASSIGNED")
        Dim c As clsRESOURCE
        For Each c In AppState.Database.Resources
            ResourceCombo.Items.Add(c.Name)
        Next
        ResourceCombo.SelectedIndex = 0
        ProgressValueLabel.Text = ProgressBar.Value.ToString & "%"
        DurationBox.Text = "1"

        ColorPanel.BackColor = AppState.NewTaskColor
    End Sub
    ''' <summary>
    ''' Always builds a new clsTASK instead of changing the stored one, so bt_OK must insert or swap
    ''' it into the list.
    ''' </summary>
    Private Sub SAVE_TASK()
        ' This local ID hides the form's ID field inside this method.
        Dim ID As Integer = 0
        Current_Task = New clsTASK
        Try
            ' Gives the next Order after the largest existing one, e.g. orders 3, 7 and 5 give 8;
            ' on an empty list Max throws and the Catch uses 0.
            Dim LASTID As Integer = (From u In AppState.Database.Tasks Select u.Order).Max
            ID = LASTID + 1
        Catch ex As Exception
            ID = 0
        End Try
        Current_Task.Resource = ResourceCombo.Text
        Current_Task.Order = ID
        If SubjectBox.Text = String.Empty Then
            ' A blank subject becomes something like "TASK 8|" followed by the new task's own ID.
            Current_Task.Subject = "TASK " & ID.ToString & "|" & Current_Task.ID
        Else
            Current_Task.Subject = SubjectBox.Text
        End If
        Current_Task.StartDate = StartDatePicker.Value.ToShortDateString
        Try
            ' Non-numeric text makes CInt throw, and the duration falls back to 1.
            Current_Task.Duration = CInt(DurationBox.Text)
        Catch ex As Exception
            Current_Task.Duration = 1
        End Try
        ' The end date is always recalculated from start and duration, so the end-date picker
        ' cannot override it.
        EndDatePicker.Value = GanttHelpers.AddWorkDays(StartDatePicker.Value, Current_Task.Duration)

        Current_Task.EndDate = EndDatePicker.Value.ToShortDateString
        Try
            Current_Task.TaskColor = ColorPanel.BackColor
        Catch ex As Exception
            Current_Task.TaskColor = System.Drawing.Color.Black
        End Try
        If MilestoneCheck.Checked = True Then
            Current_Task.IsMilestone = True
        Else
            Current_Task.IsMilestone = False
        End If
        Try
            Current_Task.Progress = ProgressBar.Value
        Catch ex As Exception
            Current_Task.Progress = 0

        End Try

        Current_Task.Note = NoteBox.Text
    End Sub
    Private Sub LOAD_CURRENT_TASK()
        ResourceCombo.Text = Current_Task.Resource
        StartDatePicker.Value = Current_Task.StartDate
        DurationBox.Text = Current_Task.Duration
        ' This end date is overwritten two lines below by the stored EndDate, so the saved value
        ' is what shows.
        EndDatePicker.Value = GanttHelpers.AddWorkDays(StartDatePicker.Value, CInt(DurationBox.Text))
        SubjectBox.Text = Current_Task.Subject
        EndDatePicker.Value = Current_Task.EndDate
        ColorPanel.BackColor = Current_Task.TaskColor
        MilestoneCheck.Checked = Current_Task.IsMilestone
        ProgressBar.Value = Current_Task.Progress
        NoteBox.Text = Current_Task.Note

        ' The list is rebuilt after ResourceCombo.Text was set; FindString selects the first item
        ' starting with the stored name, or -1 if none matches.
        ResourceCombo.Items.Clear()
        ResourceCombo.Items.Add("UNASSIGNED")
        Dim c As clsRESOURCE
        For Each c In AppState.Database.Resources
            ResourceCombo.Items.Add(c.Name)
        Next
        ResourceCombo.SelectedIndex = ResourceCombo.FindString(Current_Task.Resource)
    End Sub
    Private Sub p_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Resources2.GetIcon1
        'Back color of form
        Me.Text = GanttHelpers.BuildAboutText & " - New Task"
        Me.BackColor = AppState.BackgroundColor
        System.Windows.Forms.Application.DoEvents()
        Dim b As Boolean = False
        b = False
        ' Tag must be set before the form loads; an empty string opens a new task, and Nothing
        ' would throw here.
        ID = Me.Tag.ToString.ToUpper
        If Not ID = String.Empty Then
            Me.Text = GanttHelpers.BuildAboutText & " - Edit Task"
            TitleLabel.Text = "EDIT TASK"
            ' Current_Task is the loop variable, so after Exit For it holds the matched task.
            For Each Current_Task In AppState.Database.Tasks
                If Current_Task.ID = ID Then
                    b = True
                    Exit For
                End If
            Next


            If b = True Then
                DeleteButton.Visible = True
                MODE = "EDIT"
                LOAD_CURRENT_TASK()

            End If
        End If

        ' An ID with no matching task also falls back to NEW mode.
        If ID = String.Empty Or b = False Then
            Me.Text = GanttHelpers.BuildAboutText & " - New Task"
            TitleLabel.Text = "NEW TASK"
            DeleteButton.Visible = False
            MODE = "NEW"
            LOAD_RESOURCE()
        End If
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub p_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs on every close, including Close and Delete, so the database is saved even when
        ' nothing was changed.
        AppState.Database.Update("SAVE TASK")
        Dispose(True)
    End Sub

    Private Sub tbPROGRESS_MouseMove(sender As Object, e As MouseEventArgs) Handles ProgressBar.MouseMove
        Dim d As Double = 0
        Dim newInt As Integer = 0
        Dim maxValue As Integer = 0
        Dim minValue As Integer = 0
        Dim barWidth As Integer = 0

        minValue = ProgressBar.Minimum
        maxValue = ProgressBar.Maximum

        barWidth = ProgressBar.Width

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Maps the pointer to the bar's range; with range 0–100 and width 200, X=90 gives 45,
            ' which snaps to 50.
            d = (e.X / barWidth) * (maxValue - minValue)
            newInt = CInt(d)

            ' Snaps to quarter steps; results below 0 or at 100 and above (dragging past the bar's
            ' edges) leave the value unchanged.
            If newInt >= 0 And newInt < 13 Then
                ProgressBar.Value = 0
            ElseIf newInt >= 13 And newInt < 37 Then
                ProgressBar.Value = 25
            ElseIf newInt >= 37 And newInt < 62 Then
                ProgressBar.Value = 50
            ElseIf newInt >= 62 And newInt < 87 Then
                ProgressBar.Value = 75
            ElseIf newInt >= 87 And newInt < 100 Then
                ProgressBar.Value = 100
            End If
            ProgressValueLabel.Text = ProgressBar.Value.ToString & "%"
        End If
    End Sub

    Private Sub tbPROGRESS_Scroll(sender As Object, e As EventArgs) Handles ProgressBar.Scroll
        ProgressValueLabel.Text = ProgressBar.Value.ToString & "%"
    End Sub

    Private Sub bt_OK(sender As Object, e As EventArgs) Handles OkButton.Click
        Dim idx As Integer = 0
        Dim ord As Integer = 0
        SAVE_TASK()
        If MODE = "NEW" Then
            AppState.Database.Tasks.Add(Current_Task)
        ElseIf MODE = "EDIT" Then
            idx = 0
            For Each c As clsTASK In AppState.Database.Tasks
                If c.ID = ID Then
                    Exit For
                End If
                idx = idx + 1
            Next
            ' The old Order is kept so an edited task keeps its place, even though SAVE_TASK gave
            ' it a new Order.
            ord = AppState.Database.Tasks.Item(idx).Order
            AppState.Database.Tasks.Item(idx) = Current_Task
            AppState.Database.Tasks.Item(idx).Order = ord
        End If

        If MilestoneCheck.Checked = False Then
            ' Only non-milestone colours become the default for the next new task.
            AppState.NewTaskColor = ColorPanel.BackColor
        End If
        Me.Close()
    End Sub

    Private Sub tbDURATION_RATIO_CHANGE(sender As Object, e As EventArgs) Handles StartDatePicker.ValueChanged
        Dim d As Integer = 0
        Try
            ' The implicit String-to-Integer conversion throws on non-numeric text, and the Catch
            ' falls back to 1.
            d = DurationBox.Text
        Catch ex As Exception
            d = 1
        End Try

        EndDatePicker.Value = GanttHelpers.AddWorkDays(StartDatePicker.Value, d)

    End Sub

    Private Sub cbMILESTONE_CheckedChanged(sender As Object, e As EventArgs) Handles MilestoneCheck.CheckedChanged
        If MilestoneCheck.Checked = True Then
            ' Setting the text fires tbDURATION_TextChanged, which recomputes the end date for one
            ' day.
            DurationBox.Text = "1"
            DurationBox.Enabled = False
        Else
            DurationBox.Enabled = True
        End If
    End Sub

    Private Sub tbDURATION_TextChanged(sender As Object, e As EventArgs) Handles DurationBox.TextChanged
        Dim d As Integer = 0
        Try
            d = DurationBox.Text
        Catch ex As Exception
            d = 1
        End Try
        EndDatePicker.Value = GanttHelpers.AddWorkDays(StartDatePicker.Value, d)
    End Sub

    Private Sub pnlCOLOR_Click(sender As Object, e As EventArgs) Handles ColorPanel.Click
        ColorDialog.Color = ColorPanel.BackColor
        ' Cancelling the dialog keeps the current colour.
        If ColorDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ColorPanel.BackColor = ColorDialog.Color
        End If
    End Sub

    Private Sub btDEL_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        Dim DR As DialogResult = MessageBox.Show("Are you sure to delete this task?", "Delete Task", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Dim c As clsTASK = Nothing
        If DR = System.Windows.Forms.DialogResult.Yes Then
            For Each c In AppState.Database.Tasks
                If c.ID = ID Then
                    AppState.Database.Tasks.Remove(c)
                    ' Exit For is needed because removing an item invalidates the For Each
                    ' enumerator; closing then saves the change through p_FormClosed.
                    Exit For
                End If
            Next
            Me.Close()
        End If
    End Sub
End Class
