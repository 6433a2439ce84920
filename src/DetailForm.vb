''' <summary>
''' The report window: its browser shows the HTML that a Print button builds.
''' </summary>
Friend NotInheritable Class DetailForm
    Inherits System.Windows.Forms.Form

    Friend ReadOnly WebBrowser As New System.Windows.Forms.WebBrowser()

    Public Sub New()
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.Name = "WebBrowser"
        Me.Controls.Add(Me.WebBrowser)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "DetailForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
    End Sub

End Class
