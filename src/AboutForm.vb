''' <summary>
''' An about box that sets up its own borderless, centred, taskbar-hidden look in its Load handler,
''' fills two labels with fixed text, and disposes itself when closed.
''' </summary>
Friend NotInheritable Class AboutForm
    Private Sub AboutForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing here frees the form as soon as it closes.
        Me.Dispose(True)
    End Sub

    Private Sub AboutForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = Resources2.GetIcon1()


        ' This title shows only while DoEvents runs below; the caption is then cleared.
        Me.Text = GanttHelpers.BuildAboutText() & " Version No. "
        Me.BackColor = AppState.BackgroundColor

        Application.DoEvents()
        Me.Text = String.Empty
        Me.WindowState = FormWindowState.Normal
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.SizeGripStyle = SizeGripStyle.Hide
        ' This replaces the AppState colour set earlier, so the form always ends Gainsboro.
        Me.BackColor = Color.Gainsboro
        Me.ShowInTaskbar = False
        Me.FormBorderStyle = FormBorderStyle.None
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        Me.DoubleBuffered = True
        Me.Icon = Resources2.GetIcon1()

        Application.DoEvents()
        lbDESCRIPTION.Text = "GANTT3 BUDGETING SYSTEM"
        lbVERSION.Text = "Version 2016"
    End Sub

End Class
