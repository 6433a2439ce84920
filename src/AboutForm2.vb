''' <summary>
''' About window: on load it takes its icon, title and background colour from shared helpers and
''' state, then fills a rich-text box with a description. Clicking either of two labels opens a web
''' page with the system's default handler, and closing the form disposes it.
''' </summary>
Friend Class AboutForm2

    Private Sub frm_ABOUT_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles Me.Load

        ' Carica le immagini..
        Me.Icon = Resources2.GetIcon1()

        Me.Text = GanttHelpers.BuildAboutText() & " Info"

        Me.BackColor = AppState.BackgroundColor

        ' Lets queued window messages be handled before the label and the rich text are filled in.
        System.Windows.Forms.Application.DoEvents()

        Me.VersionLabel.Text = "v. "

        ' Set EULA text..
        Me.EulaTextBox.Rtf = Resources2.GetGanttForNetDescription()
        ' Shows the description at three quarters of its normal size.
        Me.EulaTextBox.ZoomFactor = 0.75

    End Sub

    Private Sub frm_ABOUT_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose(True)
    End Sub

    Private Sub CopyrightLabel_Click(sender As Object, e As EventArgs) Handles CopyrightLabel.Click
        System.Diagnostics.Process.Start("http://www.norremex.com/")
    End Sub

    Private Sub WebsiteLabel_Click(sender As Object, e As EventArgs) Handles WebsiteLabel.Click
        System.Diagnostics.Process.Start("https://www.gantt.norremex.com/")
    End Sub
End Class
